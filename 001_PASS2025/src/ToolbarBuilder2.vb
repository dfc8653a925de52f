''' <summary>
''' Builds a dialog description for a report format code: BuildToolbar selects one of the codes 2650
''' to 2653 or 2655 to 2658, sets the output file name and field count, and fills a freshly sized
''' string array whose indices are fixed slots, each holding the text returned by one builder call
''' on the caller's PanelState. Display strings come from StringTable.GetString by numeric id, some
''' of them first joined and passed through GetText. Between the builder calls the code changes
''' settings on the same PanelState, such as margins, popup headers, popup panels, saved pages and
''' column layouts. Each field is therefore built under whatever settings the calls before it left,
''' and the order of statements is part of the result. In every Case except 2652, PanelLayoutHelper
''' receives the same array and state part way through, and building continues after it returns.
''' </summary>
Friend Module ToolbarBuilder2
    ''' <summary>
    ''' All four outputs are ByRef. FileName, nDialogFields and DialogFields are replaced only when
    ''' ReportFormat matches a Case. There is no Case Else, so for any other value the caller gets
    ''' back exactly the name, count and array it passed in. DFncs is ByRef so every layout call
    ''' acts on the caller's own PanelState, even if that type is a value type.
    ''' </summary>
    Public Sub BuildToolbar(ByRef ReportFormat As Integer, ByRef FileName As String, ByRef nDialogFields As Integer, ByRef DialogFields() As String, ByRef DFncs As PanelLayoutHelper.PanelState)

        ' Cases 2650 and 2651 build the same dialog except for a few strings and ids: field 16,
        ' popup buttons 108, 109 and 114, title 18, the LayoutPanel id and button 55. Cases 2656,
        ' 2657 and 2658 likewise share their header block. A change to a shared part has to be
        ' repeated in every Case that carries it.
        Select Case ReportFormat
            ' Cases 2650 and 2651 are the only Cases that set nDialogFields to 708 and allocate
            ' 1881 slots. In this Case index 708 is also the slot that receives FormatDefault
            ' further down, so the count and the array size are separate numbers, and each has to
            ' be checked on its own when either changes.
            Case 2650
                ' The file name is fetched before anything else in the Case. Cases 2651 and 2653
                ' fetch the same id, so these three formats share one file name.
                FileName = StringTable.GetString(1111764)
                ' nDialogFields is not derived from the array. Here it is 708, while the array
                ' below holds 1881 slots, 0 through 1880, and each Case sets its own pair of
                ' numbers by hand.
                nDialogFields = 708
                ' ReDim without Preserve allocates a fresh array, so every slot starts as Nothing
                ' and only the indices assigned below carry text. The bounds are inclusive and
                ' reach the highest index assigned below, 0 through 1880.
                ReDim DialogFields(0 To 1880)

                ' The page is configured before any field is built. Case 2651 passes the same
                ' (353, 160, True). Cases 2655 to 2658 keep 160 and True but pass 507 or 1850,
                ' case 2652 passes (748, 98, True), and case 2653 calls SetPageLayout instead.
                DFncs.SetPageVisibility(353, 160, True)

                ' The text for the top cell goes through GetText into a local and then into
                ' FormatCellWithValue. Case 2651 repeats this pair with the same ids.
                Dim LabelStr As String = DFncs.GetText(StringTable.GetString(1145808), "")
                ' Index 1880 is the highest slot written in this Case, which is why the ReDim
                ' bound has to reach it. A field placed at a higher index needs that bound raised
                ' first; otherwise the assignment throws IndexOutOfRangeException.
                DialogFields(1880) = DFncs.FormatCellWithValue(1, 2651, LabelStr, 137)
                DialogFields(523) = DFncs.FormatPlain(StringTable.GetString(1143867))
                DialogFields(238) = DFncs.FormatPlain(StringTable.GetString(1112061))
                ' The Studies and Parameters range buttons open the main body. Case 2651 builds
                ' both with identical arguments. Cases 2653 and 2656 to 2658 build Studies the
                ' same way but pass 176 where this Parameters button passes 2173, and case 2655
                ' builds no Parameters button at all.
                DialogFields(9) = DFncs.BuildRangeButton(Enums._RangeType.Studies, StringTable.GetString(1112044), StringTable.GetString(1100121), 174, 175)
                DialogFields(112) = DFncs.BuildRangeButton(Enums._RangeType.Parameters, StringTable.GetString(1100108), StringTable.GetString(1100103), 43, 2173)

                ' FirstField is the base for the up-arrow buttons. Fields 173 and 810 use it as
                ' is; field 27 uses FirstField - 3, that is 1232 - 3 = 1229.
                Dim FirstField As Integer = 1232

                DialogFields(107) = DFncs.FormatPlain(StringTable.GetString(1116310))
                DialogFields(113) = DFncs.FormatPlain(StringTable.GetString(1116361))
                ' Fields 173 and 810 receive identically built up-arrow buttons from the same
                ' FirstField and 1936.
                DialogFields(173) = DFncs.BuildToolButton(Enums._ToolButton.UpArrow, FirstField, 1936)
                DialogFields(810) = DFncs.BuildToolButton(Enums._ToolButton.UpArrow, FirstField, 1936)
                ' Field 23 is the only BuildButtonWithHeight call in this Case and sits between
                ' the up-arrow buttons and the first popup.
                DialogFields(23) = DFncs.BuildButtonWithHeight(Enums._ButtonType.Browse, StringTable.GetString(1124413), StringTable.GetString(1124373), 454, 1613, 149)

                ' The popup text is resolved through GetText into ret before the call, rather than
                ' inline as field 30 does further down. Either way, BuildTypedButtonHeight
                ' receives the already resolved string.
                Dim ret As String = DFncs.GetText(StringTable.GetString(1143841), "")
                ' Popup fields 21 and 258 both use BuildTypedButtonHeight with label id 1111983
                ' and a 0 in third place. They differ in the two ids that follow, in their tip
                ' text and in the last value, 316 here and 353 for field 258.
                DialogFields(21) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1111983), 0, 2652, 715, ret, 316)
                ' Fields 110 and 213 are browse buttons that share 175, an empty sixth argument
                ' and 160, 0, 0 at the end. Field 170 further down has the same shape and reuses
                ' field 213's second string.
                DialogFields(110) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1143914), StringTable.GetString(1143894), 175, 682, "", 160, 0, 0)
                DialogFields(213) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1104193), StringTable.GetString(1104330), 175, 699, "", 160, 0, 0)
                ' The two ResultsFiles1 range buttons share their second string and 2179. They
                ' differ only in their first string and in the last value, 725 for field 147 and
                ' 724 for field 119.
                DialogFields(147) = DFncs.BuildRangeButton(Enums._RangeType.ResultsFiles1, StringTable.GetString(1104320), StringTable.GetString(1104563), 2179, 725)
                DialogFields(119) = DFncs.BuildRangeButton(Enums._RangeType.ResultsFiles1, StringTable.GetString(1126265), StringTable.GetString(1104563), 2179, 724)

                ' Field 111 is a display button ending in three zeros. Field 103 below is built
                ' the same way with the same second string id 1111875, and popup field 114 uses
                ' that id as well.
                DialogFields(111) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Display, StringTable.GetString(1111910), StringTable.GetString(1111875), 171, 0, 0, 0)

                ' LabelStr2 is resolved through GetText just as ret is above, and it becomes the
                ' tip text of popup 258.
                Dim LabelStr2 As String = DFncs.GetText(StringTable.GetString(1111992), "")
                DialogFields(258) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1111983), 0, 2653, 217, LabelStr2, 353)

                DialogFields(170) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1126219), StringTable.GetString(1104330), 175, 239, "", 160, 0, 0)
                DialogFields(103) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Display, StringTable.GetString(1126284), StringTable.GetString(1111875), 240, 0, 0, 0)
                ' String id 1126337 is plain text in every Case: here at 116, at 21 in case 2652,
                ' at 303 in case 2653 and at 287 in cases 2655 to 2658.
                DialogFields(116) = DFncs.FormatPlain(StringTable.GetString(1126337))

                ' Field 16 is built with FormatRaw rather than FormatPlain. Its string id is
                ' 1105732 here and 1144787 in case 2651.
                DialogFields(16) = DFncs.FormatRaw(StringTable.GetString(1105732))
                ' Unlike fields 173 and 810, this up-arrow button pairs its offset with 2198. All
                ' three derive from FirstField, so changing FirstField moves all of them at once.
                DialogFields(27) = DFncs.BuildToolButton(Enums._ToolButton.UpArrow, FirstField - 3, 2198)
                DFncs.GetText(StringTable.GetString(1104226), "")

                '--------------------Popup Form-------------------------------
                DialogFields(108) = DFncs.BuildTypedButtonSimple(Enums._ButtonType.Popup, StringTable.GetString(1116433), 0, 2654, 2655, StringTable.GetString(1116526), 316, 0, 0)
                ' Field 109's fourth value 2656 and field 114's fourth value 1388 are replaced by
                ' 175 and 323 in case 2651.
                DialogFields(109) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1116545), StringTable.GetString(1121953), 2656, 1386, "", 160, 0, 0)
                DialogFields(114) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Display, StringTable.GetString(1121937), StringTable.GetString(1111875), 1388, 0, 0, 0)
                ' Only the fields built after this call, from 245 onward, are built under the
                ' (206, 206) header; popup fields 108, 109 and 114 above come before it. The same
                ' pair is set again after LayoutPanel.
                DFncs.SetPopupPageHeader(206, 206)

                DialogFields(245) = DFncs.FormatPlain(StringTable.GetString(1111827))
                ' Fields 681 and 30 are labels that pass 1 as their second argument and 2038 and
                ' 2210 as their third. Field 30 also takes a GetText-resolved text inline as a
                ' fourth argument.
                DialogFields(681) = DFncs.BuildLabelTextBasic(StringTable.GetString(1111922), 1, 2038)
                DialogFields(30) = DFncs.BuildLabelTextSimple(StringTable.GetString(1142437), 1, 2210, DFncs.GetText(StringTable.GetString(1145754), ""))
                ' Each StartPopupPanel in this method is closed by EndPopupPanel before the next
                ' field outside it is built. New popup fields belong between such a pair.
                DFncs.StartPopupPanel()
                ' The single field inside the popup panel is a browse button with an empty first
                ' string. Case 2652 builds its field 86 from the same string id and the same 2036
                ' and 2211, but passes 0, 507, 12 where this one passes 206, 659, 1.
                DialogFields(271) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, "", StringTable.GetString(1145744), 2036, 2211, "", 206, 659, 1)
                DFncs.EndPopupPanel()

                ' LayoutDefault gets 0 here and in cases 2651, 2655 and 2656; cases 2657 and 2658
                ' pass 1.
                PanelLayoutHelper.LayoutDefault(0, DialogFields, DFncs)

                ' The five fields from here to TextHeadingC are built in this order in every Case,
                ' directly after either the first layout call or a popup panel; only their indices
                ' change. In this Case FormatDefault lands at 708, equal to nDialogFields.
                DialogFields(191) = DFncs.BuildLabelA()
                DialogFields(98) = DFncs.BuildLabelC()
                DialogFields(708) = DFncs.FormatDefault()
                DialogFields(678) = DFncs.BuildLabelB()
                DialogFields(309) = DFncs.TextHeadingC()
                '--------------------------------------------------------------------
                DFncs.SavePage()

                ' The six titles follow SavePage. All pass 15, 210 and 211 except field 64, which
                ' passes 0 in place of 15, and case 2651 uses the same numeric values.
                DialogFields(3) = DFncs.MakeTitle(StringTable.GetString(1112044), 15, 210, 211, 0, 0, 0)
                DialogFields(48) = DFncs.MakeTitle(StringTable.GetString(1100108), 15, 210, 211, 0, 0, 0)
                DialogFields(64) = DFncs.MakeTitle(StringTable.GetString(1105678), 0, 210, 211, 0, 0, 0)
                DialogFields(26) = DFncs.MakeTitle(StringTable.GetString(1105765), 15, 210, 211, 0, 0, 0)
                DialogFields(18) = DFncs.MakeTitle(StringTable.GetString(1122039), 15, 210, 211, 0, 0, 0)
                DialogFields(8) = DFncs.MakeTitle(StringTable.GetString(1142444), 15, 210, 211, 0, 0, 0)

                ' SetRowHeight is called only in cases 2650 and 2651, directly before fields 1009
                ' and 236. It is therefore already in effect when those two fields and the
                ' following LayoutPanel call run.
                DFncs.SetRowHeight(0)

                ' Fields 1009 and 236 use the same string ids as the closing pair of case 2652,
                ' fields 20 and 87, and field 236 repeats that Options button's arguments exactly.
                DialogFields(1009) = DFncs.FormatPlain(StringTable.GetString(1143874))
                DialogFields(236) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Options, StringTable.GetString(1144032), "", 216, 187, 0, 141)
                ' The first argument to LayoutPanel differs per Case (2657 here, 2662 in case
                ' 2651), while the trailing 85 is the same in every LayoutPanel and LayoutPanelC
                ' call.
                PanelLayoutHelper.LayoutPanel(2657, DialogFields, DFncs, 85)
                DFncs.SetPopupPageHeader(206, 206)
                ' TextHeadingE is built after the second SetPopupPageHeader(206, 206), after
                ' LayoutPanel has run. Every Case except 2652 builds one TextHeadingE after its
                ' PanelLayoutHelper call.
                DialogFields(166) = DFncs.TextHeadingE()
                ' Footers 24 and 41 reuse the string ids of titles 3 and 48. They differ from the
                ' MakeTitle calls in their fourth value, 219 instead of 211.
                DialogFields(24) = DFncs.MakeFooter(StringTable.GetString(1112044), 15, 210, 219, 0, 0, 0)
                DialogFields(41) = DFncs.MakeFooter(StringTable.GetString(1100108), 15, 210, 219, 0, 0, 0)
                ' Field 1000 is plain text placed between the footers and the margin change. Case
                ' 2653 places the same string id at index 339, directly before its SavePage.
                DialogFields(1000) = DFncs.FormatPlain(StringTable.GetString(1100165))
                ' These margins apply to the eight file buttons that follow, all of which share
                ' 223 as their last argument.
                DFncs.SetMargins(206, 309)

                ' Field 262 opens the file buttons. Fields 59 and 117 reuse the title strings
                ' 1112044 and 1100108 as their first strings, as file buttons 51 and 55 of case
                ' 2653 do.
                DialogFields(262) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1145849), StringTable.GetString(1145855), 2658, 223)
                DialogFields(59) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1112044), StringTable.GetString(1145833), 224, 223)
                DialogFields(117) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1100108), StringTable.GetString(1145839), 225, 223)
                DialogFields(115) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1129979), StringTable.GetString(1129971), 2659, 223)
                DialogFields(58) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1105678), StringTable.GetString(1129962), 2216, 223)
                DialogFields(50) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1129924), StringTable.GetString(1127151), 2509, 223)
                ' Field 55 is the only file button whose strings and fourth value change in case
                ' 2651: 2660 here, 2663 there. The other seven file buttons are identical in both
                ' Cases.
                DialogFields(55) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1144083), StringTable.GetString(1144305), 2660, 223)
                DialogFields(218) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1144296), StringTable.GetString(1144383), 2214, 223)

            Case 2651
                ' Case 2651 keeps the same file name and field count as 2650.
                FileName = StringTable.GetString(1111764)
                nDialogFields = 708
                ' The bound is 1880 again because field 1880 is built in this Case too.
                ReDim DialogFields(0 To 1880)

                DFncs.SetPageVisibility(353, 160, True)

                Dim LabelStr As String = DFncs.GetText(StringTable.GetString(1145808), "")
                DialogFields(1880) = DFncs.FormatCellWithValue(1, 2651, LabelStr, 137)
                DialogFields(523) = DFncs.FormatPlain(StringTable.GetString(1143867))
                DialogFields(238) = DFncs.FormatPlain(StringTable.GetString(1112061))
                DialogFields(9) = DFncs.BuildRangeButton(Enums._RangeType.Studies, StringTable.GetString(1112044), StringTable.GetString(1100121), 174, 175)
                DialogFields(112) = DFncs.BuildRangeButton(Enums._RangeType.Parameters, StringTable.GetString(1100108), StringTable.GetString(1100103), 43, 2173)

                ' FirstField, LabelStr, ret and LabelStr2 are scoped to their Case block, so the
                ' same names can be declared here without clashing with case 2650. A change to
                ' 1232 therefore has to be made in both places.
                Dim FirstField As Integer = 1232

                DialogFields(107) = DFncs.FormatPlain(StringTable.GetString(1116310))
                DialogFields(113) = DFncs.FormatPlain(StringTable.GetString(1116361))
                DialogFields(173) = DFncs.BuildToolButton(Enums._ToolButton.UpArrow, FirstField, 1936)
                DialogFields(810) = DFncs.BuildToolButton(Enums._ToolButton.UpArrow, FirstField, 1936)
                DialogFields(23) = DFncs.BuildButtonWithHeight(Enums._ButtonType.Browse, StringTable.GetString(1124413), StringTable.GetString(1124373), 454, 1613, 149)

                Dim ret As String = DFncs.GetText(StringTable.GetString(1143841), "")
                DialogFields(21) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1111983), 0, 2652, 715, ret, 316)

                DialogFields(110) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1143914), StringTable.GetString(1143894), 175, 682, "", 160, 0, 0)
                DialogFields(213) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1104193), StringTable.GetString(1104330), 175, 699, "", 160, 0, 0)

                DialogFields(147) = DFncs.BuildRangeButton(Enums._RangeType.ResultsFiles1, StringTable.GetString(1104320), StringTable.GetString(1104563), 2179, 725)
                DialogFields(119) = DFncs.BuildRangeButton(Enums._RangeType.ResultsFiles1, StringTable.GetString(1126265), StringTable.GetString(1104563), 2179, 724)

                DialogFields(111) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Display, StringTable.GetString(1111910), StringTable.GetString(1111875), 171, 0, 0, 0)

                Dim LabelStr2 As String = DFncs.GetText(StringTable.GetString(1111992), "")
                DialogFields(258) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1111983), 0, 2653, 217, LabelStr2, 353)

                DialogFields(170) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1126219), StringTable.GetString(1104330), 175, 239, "", 160, 0, 0)
                DialogFields(103) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Display, StringTable.GetString(1126284), StringTable.GetString(1111875), 240, 0, 0, 0)

                DialogFields(116) = DFncs.FormatPlain(StringTable.GetString(1126337))

                DialogFields(16) = DFncs.FormatRaw(StringTable.GetString(1144787))

                DialogFields(27) = DFncs.BuildToolButton(Enums._ToolButton.UpArrow, FirstField - 3, 2198)

                DFncs.GetText(StringTable.GetString(1104226), "")

                '--------------------Popup Form-------------------------------
                DialogFields(108) = DFncs.BuildTypedButtonSimple(Enums._ButtonType.Popup, StringTable.GetString(1130899), 0, 2661, 1902, StringTable.GetString(1116526), 316, 0, 0)
                ' Field 109 takes 175 and 317 as its fourth and fifth values here. The 175 matches
                ' browse buttons 110, 213 and 170 of this Case.
                DialogFields(109) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1131018), StringTable.GetString(1131123), 175, 317, "", 160, 0, 0)
                DialogFields(114) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Display, StringTable.GetString(1131344), StringTable.GetString(1111875), 323, 0, 0, 0)
                DFncs.SetPopupPageHeader(206, 206)

                DialogFields(245) = DFncs.FormatPlain(StringTable.GetString(1111827))
                DialogFields(681) = DFncs.BuildLabelTextBasic(StringTable.GetString(1111922), 1, 2038)
                DialogFields(30) = DFncs.BuildLabelTextSimple(StringTable.GetString(1142437), 1, 2210, DFncs.GetText(StringTable.GetString(1145754), ""))
                DFncs.StartPopupPanel()
                ' The popup button inside this panel is built with exactly the arguments used in
                ' case 2650.
                DialogFields(271) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, "", StringTable.GetString(1145744), 2036, 2211, "", 206, 659, 1)

                DFncs.EndPopupPanel()

                PanelLayoutHelper.LayoutDefault(0, DialogFields, DFncs)

                DialogFields(191) = DFncs.BuildLabelA()
                DialogFields(98) = DFncs.BuildLabelC()
                DialogFields(708) = DFncs.FormatDefault()
                DialogFields(678) = DFncs.BuildLabelB()
                DialogFields(309) = DFncs.TextHeadingC()
                '--------------------------------------------------------------------
                DFncs.SavePage()

                DialogFields(3) = DFncs.MakeTitle(StringTable.GetString(1112044), 15, 210, 211, 0, 0, 0)
                DialogFields(48) = DFncs.MakeTitle(StringTable.GetString(1100108), 15, 210, 211, 0, 0, 0)
                DialogFields(64) = DFncs.MakeTitle(StringTable.GetString(1105678), 0, 210, 211, 0, 0, 0)
                DialogFields(26) = DFncs.MakeTitle(StringTable.GetString(1105765), 15, 210, 211, 0, 0, 0)
                ' Title 18 takes string id 1131510 in place of 1122039; the other five titles
                ' match case 2650.
                DialogFields(18) = DFncs.MakeTitle(StringTable.GetString(1131510), 15, 210, 211, 0, 0, 0)
                DialogFields(8) = DFncs.MakeTitle(StringTable.GetString(1142444), 15, 210, 211, 0, 0, 0)

                DFncs.SetRowHeight(0)

                DialogFields(1009) = DFncs.FormatPlain(StringTable.GetString(1143874))
                DialogFields(236) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Options, StringTable.GetString(1144032), "", 216, 187, 0, 141)
                ' The first LayoutPanel argument per Case is 2657 in case 2650, 2662 here, 1134 in
                ' case 2655, 2706 in case 2656 and 2712 in cases 2657 and 2658. Case 2653 calls
                ' LayoutPanelC with 1097 instead.
                PanelLayoutHelper.LayoutPanel(2662, DialogFields, DFncs, 85)
                DFncs.SetPopupPageHeader(206, 206)
                DialogFields(166) = DFncs.TextHeadingE()
                DialogFields(24) = DFncs.MakeFooter(StringTable.GetString(1112044), 15, 210, 219, 0, 0, 0)
                DialogFields(41) = DFncs.MakeFooter(StringTable.GetString(1100108), 15, 210, 219, 0, 0, 0)
                DialogFields(1000) = DFncs.FormatPlain(StringTable.GetString(1100165))
                ' The file-button margins (206, 309) match case 2650. Case 2653 uses (90, 339),
                ' and cases 2655 to 2658 use (141, 309).
                DFncs.SetMargins(206, 309)

                DialogFields(262) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1145849), StringTable.GetString(1145855), 2658, 223)
                DialogFields(59) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1112044), StringTable.GetString(1145833), 224, 223)
                DialogFields(117) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1100108), StringTable.GetString(1145839), 225, 223)
                DialogFields(115) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1129979), StringTable.GetString(1129971), 2659, 223)
                DialogFields(58) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1105678), StringTable.GetString(1129962), 2216, 223)
                DialogFields(50) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1129924), StringTable.GetString(1127151), 2509, 223)

                DialogFields(55) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1137755), StringTable.GetString(1137750), 2663, 223)
                DialogFields(218) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1144296), StringTable.GetString(1144383), 2214, 223)

            ' Case 2652 builds the smallest dialog, with 32 fields in an array of 214 slots. It
            ' calls no PanelLayoutHelper method and no SavePage, and it builds no footers and no
            ' TextHeadingE.
            Case 2652
                FileName = StringTable.GetString(1137730)
                nDialogFields = 32
                ' Index 213 is the highest slot used, taken by the label that is sized from
                ' Height1 below.
                ReDim DialogFields(0 To 213)

                ' The page call here is (748, 98, True). The value 98 appears again as the first
                ' value of SetPopupPageHeader(98, 206) and as the seventh argument of button 114.
                DFncs.SetPageVisibility(748, 98, True)

                DialogFields(147) = DFncs.FormatPlain(StringTable.GetString(1137834))
                Dim LabelStr As String = DFncs.GetText(StringTable.GetString(1137830), "")
                Dim LabelStr2 As String = DFncs.GetText(StringTable.GetString(1137897), "")
                ' Here GetText is applied to each part before the parts are joined with the
                ' separator string. Cases 2655 to 2658 do it the other way round: they join first
                ' and pass the whole text through GetText once.
                Dim nza As String = LabelStr & StringTable.GetString(1138285) & LabelStr2
                ' The popup at field 109 takes the joined nza as its tip text and ends in 137, 0,
                ' 149, unlike the 316, 0, 0 of the popup-form entries in cases 2650 and 2651.
                DialogFields(109) = DFncs.BuildTypedButtonSimple(Enums._ButtonType.Popup, StringTable.GetString(1138287), 0, 2664, 326, nza, 137, 0, 149)

                DialogFields(23) = DFncs.FormatPlain(StringTable.GetString(1143867))
                ' Field 15 is a two-string browse button built with BuildButtonBasic. Field 7 next
                ' to it is the only BuildButtonRangeBasic call in the method.
                DialogFields(15) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1138257), StringTable.GetString(1138324), 174, 337)
                DialogFields(7) = DFncs.BuildButtonRangeBasic(Enums._ButtonType.Browse, StringTable.GetString(1138312), StringTable.GetString(1100103), 2665, 436)

                DialogFields(21) = DFncs.FormatPlain(StringTable.GetString(1126337))
                ' Field 64 is the only Help tool button in the method and takes no further
                ' arguments.
                DialogFields(64) = DFncs.BuildToolButtonBasic(Enums._ToolButton.Help)

                ' Fields 2 and 12 share 194 as their fourth value. Field 2's second string 1100103
                ' is also the second string of field 7 above and of every Parameters range button.
                DialogFields(2) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1138377), StringTable.GetString(1100103), 194, 440)
                DialogFields(12) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1138577), StringTable.GetString(1136722), 194, 349)
                DialogFields(110) = DFncs.FormatPlain(StringTable.GetString(1136727))
                DialogFields(118) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1136784), StringTable.GetString(1136897), 506, 2666)

                DialogFields(108) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1137123), StringTable.GetString(1137224), 2667, 341)
                ' Field 88 is the last field built before SetLeftMargin(316). Everything after it
                ' in this Case is built once the new left margin is set.
                DialogFields(88) = DFncs.BuildButtonWithHeight(Enums._ButtonType.Browse, StringTable.GetString(1137456), StringTable.GetString(1137411), 1728, 2668, 338)
                DFncs.SetLeftMargin(316)
                Dim Height1 As Integer
                ' This is read after SetLeftMargin(316) on purpose. Moving that call below this
                ' line would size the labels from whatever margin was current before. The trailing
                ' + 0 adds nothing.
                Height1 = DFncs.LeftMargin + DFncs.ColumnWidth + 0
                Dim Height3 As Integer
                ' Height3 extends Height1 by the right margin plus 67. For example, a left margin
                ' of 316, a column width of 100 and a right margin of 20 give Height1 = 416 and
                ' Height3 = 416 + 20 + 67 = 503.
                Height3 = Height1 + DFncs.RightMargin + 67
                ' The outer label takes Height1, while label 111 and buttons 6, 4, 48 and 26 in
                ' the popup panels below all take the larger Height3, computed once above.
                DialogFields(213) = DFncs.BuildLabelSizedSimple(StringTable.GetString(1137576), Height1)
                ' Six StartPopupPanel/EndPopupPanel pairs follow in this Case, and each wraps
                ' exactly one field. Five of them come directly after an outer field (213, 8, 25,
                ' 31 and 67), so outer and popup fields alternate.
                DFncs.StartPopupPanel()
                DialogFields(111) = DFncs.BuildLabelSizedSimple(StringTable.GetString(1136008), Height3)
                DFncs.EndPopupPanel()
                ' Buttons 8, 25, 31 and 67 are outer browse buttons built with BuildButtonBasic.
                ' Buttons 25 and 67 share 2673 and their second string, and differ in their first
                ' string and in the last value, 2674 against 2680.
                DialogFields(8) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1136073), StringTable.GetString(1136139), 2669, 2670)
                DFncs.StartPopupPanel()
                ' Popup buttons 6, 4, 48 and 26 all pass an empty string, 0, Height3 and 12 as
                ' their last four arguments. Buttons 4, 48 and 26 also share 2675 as their fourth
                ' value, while this one passes 2671.
                DialogFields(6) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1136128), StringTable.GetString(1136216), 2671, 2672, "", 0, Height3, 12)
                DFncs.EndPopupPanel()
                DialogFields(25) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1136223), StringTable.GetString(1136280), 2673, 2674)
                DFncs.StartPopupPanel()
                DialogFields(4) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1136282), StringTable.GetString(1136382), 2675, 2676, "", 0, Height3, 12)
                DFncs.EndPopupPanel()
                DialogFields(31) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1136372), StringTable.GetString(1145744), 2677, 2678)

                DFncs.StartPopupPanel()
                DialogFields(48) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1136408), StringTable.GetString(1136598), 2675, 2679, "", 0, Height3, 12)
                DFncs.EndPopupPanel()
                DialogFields(67) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1134647), StringTable.GetString(1136280), 2673, 2680)
                DFncs.StartPopupPanel()
                DialogFields(26) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1134733), StringTable.GetString(1134900), 2675, 2681, "", 0, Height3, 12)
                DFncs.EndPopupPanel()

                ' The popup header switches to (98, 206) only after every popup panel above is
                ' closed. Case 2653 uses the same pair, while cases 2650 and 2651 use (206, 206).
                DFncs.SetPopupPageHeader(98, 206)
                DialogFields(113) = DFncs.FormatPlain(StringTable.GetString(1111827))
                ' Fields 27 and 114 both end in 0, 708. Field 27 is a popup with an empty tip and
                ' 160, and field 114 is a browse button with 98.
                DialogFields(27) = DFncs.BuildTypedButtonSimple(Enums._ButtonType.Popup, StringTable.GetString(1135029), 0, 2682, 348, "", 160, 0, 708)
                DialogFields(114) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1135082), StringTable.GetString(1135052), 2683, 438, "", 98, 0, 708)

                ' Field 41 uses the same string id and the same values 1 and 207 that cases 2653
                ' and 2655 to 2658 use for field 3.
                DialogFields(41) = DFncs.BuildLabelTextBasic(StringTable.GetString(1135045), 1, 207)
                ' The label is tied to index 86, which is filled only inside the popup panel
                ' below. Keep the two indices equal when renumbering either one.
                DialogFields(30) = DFncs.BuildLabelForIndex(86)

                DFncs.StartPopupPanel()
                DialogFields(86) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, "", StringTable.GetString(1145744), 2036, 2211, "", 0, 507, 12)
                DFncs.EndPopupPanel()

                ' The closing block of five fields sits at 10, 107, 32, 120 and 19 here.
                ' FormatDefault goes to 32, equal to nDialogFields.
                DialogFields(10) = DFncs.BuildLabelA()
                DialogFields(107) = DFncs.BuildLabelC()
                DialogFields(32) = DFncs.FormatDefault()
                DialogFields(120) = DFncs.BuildLabelB()
                DialogFields(19) = DFncs.TextHeadingC()
                ' This is the only MakeTitle call in case 2652. Its string id 1162641 is used
                ' elsewhere only by footer 41 of case 2656.
                DialogFields(65) = DFncs.MakeTitle(StringTable.GetString(1162641), 15, 210, 211, 0, 0, 0)
                DialogFields(20) = DFncs.FormatPlain(StringTable.GetString(1143874))
                ' The Case ends with the FormatPlain and Options button pair that cases 2650 and
                ' 2651 build just before LayoutPanel; no layout call follows it here.
                DialogFields(87) = DFncs.BuildSpacedButtonSimple(Enums._ButtonType.Options, StringTable.GetString(1144032), "", 216, 187, 0, 141)

            ' Case 2653 shares its file name with cases 2650 and 2651 but sets 158 fields in 675
            ' slots, 0 through 674. It is the only Case that uses SetPageLayout, LayoutPanelC,
            ' SetPopupPageLayout, BackupPage, RestorePage, LayoutColumns and RestoreBackup.
            Case 2653
                FileName = StringTable.GetString(1111764)
                nDialogFields = 158
                ReDim DialogFields(0 To 674)

                ' PageHeight feeds both SetPageLayout and the popup at field 8, so the two stay in
                ' step when the value changes.
                Dim PageHeight As Integer = 278
                ' SetPageLayout takes the width 507, the shared PageHeight, 0 and True. In the
                ' other Cases, SetPageVisibility is called at this point.
                DFncs.SetPageLayout(507, PageHeight, 0, True)
                Dim TitlePart2 As String = StringTable.GetString(1184008)
                Dim TitlePart1 As String = StringTable.GetString(1184118)

                Dim TitlePart3 As String = StringTable.GetString(1207419)
                ' The parts are joined in 1, 2, 3 order with the same separator string between
                ' each pair. The order in which they are fetched above does not affect the result.
                Dim TitleStr As String = TitlePart1 & StringTable.GetString(1138285) & TitlePart2 & StringTable.GetString(1138285) & TitlePart3
                ' GetText runs on the joined title rather than on each part, and the result goes
                ' into field 1 together with 2684 and 265.
                DialogFields(1) = DFncs.FormatCellWithValue(1, 2684, DFncs.GetText(TitleStr, ""), 265)
                ' Fields 147 and 110 are positioned labels that share 451, 0 and 1 and differ in
                ' 161 against 68. Cases 2657 and 2658 build fields 62 and 208 with the same 161/68
                ' split but 2536 in place of 451.
                DialogFields(147) = DFncs.BuildLabelPositioned(StringTable.GetString(1207789), 451, 161, 0, 1)
                DialogFields(110) = DFncs.BuildLabelPositioned(StringTable.GetString(1207842), 451, 68, 0, 1)
                DialogFields(137) = DFncs.FormatPlain(StringTable.GetString(1207821))

                ' Cases 2656 to 2658 build this popup with 910 too, but pass 1 where this one
                ' passes 0.
                DialogFields(6) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1173433), 0, 910, 1892, "", 137)
                ' Fields 328 and 138 reuse the plain-text ids that case 2650 places at 523 and
                ' 238, here in the opposite order.
                DialogFields(328) = DFncs.FormatPlain(StringTable.GetString(1112061))
                DialogFields(138) = DFncs.FormatPlain(StringTable.GetString(1143867))
                DialogFields(25) = DFncs.BuildRangeButton(Enums._RangeType.Studies, StringTable.GetString(1112044), StringTable.GetString(1100121), 174, 175)
                DialogFields(24) = DFncs.BuildRangeButton(Enums._RangeType.Parameters, StringTable.GetString(1100108), StringTable.GetString(1100103), 43, 176)
                DialogFields(329) = DFncs.FormatPlain(StringTable.GetString(1171519))

                ' Field 4 is a TextReportNames range button. Cases 2655 to 2658 build the same
                ' kind of button at field 8 with 1515 in place of 330.
                DialogFields(4) = DFncs.BuildRangeButton(Enums._RangeType.TextReportNames, StringTable.GetString(1170996), StringTable.GetString(1170981), 330, 2453)
                DialogFields(121) = DFncs.FormatRaw(StringTable.GetString(1171270))
                ' Popup 65 takes a fetched tip string directly, without GetText, and ends in 85.
                ' Most BuildTypedButtonHeight popups in this method end in 137 instead.
                DialogFields(65) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1171373), 0, 2685, 354, StringTable.GetString(1171348), 85)
                ' Fields 41, 7 and 16 are range buttons that take 474 as their fourth value, and
                ' fields 41 and 7 also share the second string 1145744.
                DialogFields(41) = DFncs.BuildRangeButton(Enums._RangeType.Statistics, StringTable.GetString(1171342), StringTable.GetString(1145744), 474, 2686)
                DialogFields(7) = DFncs.BuildRangeButton(Enums._RangeType.Pages, StringTable.GetString(1171443), StringTable.GetString(1145744), 474, 2454)
                DialogFields(82) = DFncs.FormatRaw(StringTable.GetString(1169426))

                DialogFields(16) = DFncs.BuildRangeButton(Enums._RangeType.ReportFiles, StringTable.GetString(1163874), StringTable.GetString(1164198), 474, 506)
                DialogFields(303) = DFncs.FormatPlain(StringTable.GetString(1126337))
                DialogFields(338) = DFncs.FormatRaw(StringTable.GetString(1164189))
                ' Field 674 is the highest slot in this Case and fixes the array bound. It is the
                ' only Info tool button in the method.
                DialogFields(674) = DFncs.BuildToolButtonSimple(Enums._ToolButton.Info, 494)
                Dim TipPart1 As String = StringTable.GetString(1164174)
                Dim TipPart2 As String = StringTable.GetString(1164266)

                Dim TipPart3 As String = StringTable.GetString(1179735)
                Dim TipPart4 As String = StringTable.GetString(1179827)
                Dim TipPart5 As String = StringTable.GetString(1186800)
                Dim TipPart6 As String = StringTable.GetString(1185674)
                ' The six parts are joined with no separator and passed through GetText as one
                ' text.
                Dim TipStr As String = DFncs.GetText(TipPart1 & TipPart2 & TipPart3 & TipPart4 & TipPart5 & TipPart6, "")
                DialogFields(8) = DFncs.BuildTypedButtonSimple(Enums._ButtonType.Popup, StringTable.GetString(1185778), 0, 2687, 362, TipStr, PageHeight, 0, 0)

                ' The next block has four groups, each made of range buttons followed by a popup
                ' that reuses the first string of the range button just before it. Scenario files
                ' and scenario options each pair two range buttons sharing 192, comparisons pair
                ' two sharing 332, and baselines has one button with 185.
                DialogFields(107) = DFncs.BuildRangeButton(Enums._RangeType.ScenarioFiles, StringTable.GetString(1162964), StringTable.GetString(1145744), 192, 378)
                DialogFields(9) = DFncs.BuildRangeButton(Enums._RangeType.ScenarioFiles, StringTable.GetString(1163213), StringTable.GetString(1136897), 192, 351)
                DialogFields(19) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1163213), 0, 2460, 2688, "", 137)
                DialogFields(112) = DFncs.BuildRangeButton(Enums._RangeType.ScenarioOptions, StringTable.GetString(1173302), StringTable.GetString(1145744), 192, 723)
                DialogFields(10) = DFncs.BuildRangeButton(Enums._RangeType.ScenarioOptions, StringTable.GetString(1173256), StringTable.GetString(1173342), 192, 2689)
                DialogFields(21) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1173256), 0, 2467, 2690, "", 137)

                DialogFields(2) = DFncs.BuildRangeButton(Enums._RangeType.Comparisons, StringTable.GetString(1169535), StringTable.GetString(1169839), 332, 2691)
                DialogFields(12) = DFncs.BuildRangeButton(Enums._RangeType.Comparisons, StringTable.GetString(1169808), StringTable.GetString(1169888), 332, 2692)
                DialogFields(22) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1169808), 0, 2471, 1910, "", 137)
                DialogFields(113) = DFncs.BuildRangeButton(Enums._RangeType.Baselines, StringTable.GetString(1181955), StringTable.GetString(1169839), 185, 2693)
                DialogFields(20) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1181955), 0, 2474, 2694, "", 137)
                ' Field 108 closes the block as a browse button that ends in 137 and takes 474 as
                ' its fourth value, like several range buttons above.
                DialogFields(108) = DFncs.BuildButtonWithHeight(Enums._ButtonType.Browse, StringTable.GetString(1182397), StringTable.GetString(1145744), 474, 2476, 137)

                DFncs.SetPopupPageHeader(98, 206)
                DialogFields(335) = DFncs.FormatPlain(StringTable.GetString(1111827))
                DialogFields(3) = DFncs.BuildLabelTextBasic(StringTable.GetString(1135045), 1, 207)
                ' The label is tied to index 109, filled by BuildPopupFormEntry inside the popup
                ' panel just below. Keep the two indices equal.
                DialogFields(30) = DFncs.BuildLabelForIndex(109)
                DFncs.StartPopupPanel()
                ' BuildPopupFormEntry takes no arguments and is used only for index 109 inside a
                ' popup panel, here and in cases 2655 to 2658.
                DialogFields(109) = DFncs.BuildPopupFormEntry()

                DFncs.EndPopupPanel()
                ' In this closing block FormatDefault goes to 158, equal to nDialogFields.
                DialogFields(11) = DFncs.BuildLabelA()
                DialogFields(98) = DFncs.BuildLabelC()
                DialogFields(158) = DFncs.FormatDefault()
                DialogFields(27) = DFncs.BuildLabelB()
                DialogFields(336) = DFncs.TextHeadingC()

                DFncs.SavePage()
                ' After SavePage the margins are set to (206, 206) for the first five titles. The
                ' later titles and the footers are built under other settings, from LayoutColumns
                ' and from SetMargins(LeftEdge, RightEdge1).
                DFncs.SetMargins(206, 206)
                DialogFields(34) = DFncs.MakeTitle(StringTable.GetString(1112044), 15, 210, 211, 0, 0, 0)
                DialogFields(35) = DFncs.MakeTitle(StringTable.GetString(1100108), 15, 210, 211, 0, 0, 0)
                ' Title 36 passes 1 in second place, where the other titles of this Case pass 15.
                DialogFields(36) = DFncs.MakeTitle(StringTable.GetString(1170599), 1, 210, 211, 0, 0, 0)
                DialogFields(40) = DFncs.MakeTitle(StringTable.GetString(1182451), 15, 210, 211, 0, 0, 0)

                DialogFields(37) = DFncs.MakeTitle(StringTable.GetString(1163607), 15, 210, 211, 0, 0, 0)
                ' BackupPage, RestorePage and LayoutColumns run in this order before the last four
                ' titles, and RestoreBackup(True) follows them. A title moved across any of these
                ' calls is built under different DFncs settings.
                DFncs.BackupPage(True)
                DFncs.RestorePage()
                ' 507 is the same width passed to SetPageLayout at the top of this Case.
                DFncs.LayoutColumns(507, 146, 206)
                ' These five titles are built after LayoutColumns(507, 146, 206). The value 146
                ' appears nowhere else in this Case.
                DialogFields(39) = DFncs.MakeTitle(StringTable.GetString(1179748), 15, 210, 211, 0, 0, 0)
                DialogFields(190) = DFncs.MakeTitle(StringTable.GetString(1163501), 15, 210, 211, 0, 0, 0)

                DialogFields(309) = DFncs.MakeTitle(StringTable.GetString(1163587), 15, 210, 211, 0, 0, 0)
                DialogFields(38) = DFncs.MakeTitle(StringTable.GetString(1162799), 15, 210, 211, 0, 0, 0)
                DialogFields(523) = DFncs.MakeTitle(StringTable.GetString(1171694), 15, 210, 211, 0, 0, 0)
                DFncs.RestoreBackup(True)
                ' Fields 81 and 48 form the closing pair that cases 2655 to 2658 build at 136 and
                ' 48, with BuildFullButtonHeight and identical arguments.
                DialogFields(81) = DFncs.FormatPlain(StringTable.GetString(1143874))
                DialogFields(48) = DFncs.BuildFullButtonHeight(Enums._ButtonType.Options, StringTable.GetString(1163696), StringTable.GetString(1144032), 187, 0, 141)

                Dim Style As PanelLayoutHelper.StyleMetrics
                ' Only Tint6 and Tint5 are assigned here before Style is handed to LayoutPanelC.
                Style.Tint6 = 204
                Style.Tint5 = 18
                PanelLayoutHelper.LayoutPanelC(1097, Style, DialogFields, DFncs, 85)
                ' SetPopupPageLayout(338, 116, 0) comes directly after the layout call. Its 116 is
                ' also the second value of SetPopupPageHeader(218, 116), which cases 2655 to 2658
                ' set at the same point.
                DFncs.SetPopupPageLayout(338, 116, 0)
                ' RightEdge1 sets the footer margins and RightEdge2 the file-button margins.
                ' PageWidth repeats the 507 given to SetPageLayout, and Column3Left and
                ' Column1Width feed only the third button group.
                Dim RightEdge1 As Integer = 206
                Dim RightEdge2 As Integer = 339

                Dim LeftEdge As Integer = 90
                Dim Column1Width As Integer = 89
                Dim Column2Width As Integer = 118
                Dim PageWidth As Integer = 507
                Dim Column3Left As Integer = 691
                ' TextHeadingE is built before SetMargins(LeftEdge, RightEdge1), so the footer
                ' margins are not yet set when it runs.
                DialogFields(64) = DFncs.TextHeadingE()

                ' The nine footers from here on are built under margins (90, 206), and each of
                ' them passes 15, 210 and 219.
                DFncs.SetMargins(LeftEdge, RightEdge1)
                DialogFields(45) = DFncs.MakeFooter(StringTable.GetString(1112044), 15, 210, 219, 0, 0, 0)
                DialogFields(340) = DFncs.MakeFooter(StringTable.GetString(1100108), 15, 210, 219, 0, 0, 0)
                DialogFields(220) = DFncs.MakeFooter(StringTable.GetString(1170599), 15, 210, 219, 0, 0, 0)
                DialogFields(209) = DFncs.MakeFooter(StringTable.GetString(1182451), 15, 210, 219, 0, 0, 0)
                DialogFields(212) = DFncs.MakeFooter(StringTable.GetString(1179748), 15, 210, 219, 0, 0, 0)

                DialogFields(47) = DFncs.MakeFooter(StringTable.GetString(1163501), 15, 210, 219, 0, 0, 0)
                DialogFields(524) = DFncs.MakeFooter(StringTable.GetString(1162799), 15, 210, 219, 0, 0, 0)
                DialogFields(46) = DFncs.MakeFooter(StringTable.GetString(1163600), 15, 210, 219, 0, 0, 0)
                DialogFields(44) = DFncs.MakeFooter(StringTable.GetString(1163607), 15, 210, 219, 0, 0, 0)
                DialogFields(339) = DFncs.FormatPlain(StringTable.GetString(1100165))
                ' SavePage separates the footers from the file buttons, the same order used in
                ' cases 2655 to 2658.
                DFncs.SavePage()

                DFncs.SetMargins(LeftEdge, RightEdge2)
                ' All eighteen file buttons of this Case end in 342. Only their strings, their
                ' fourth value and the layout calls between the groups tell them apart.
                DialogFields(85) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1164236), StringTable.GetString(1170488), 2695, 342)
                DialogFields(51) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1112044), StringTable.GetString(1145833), 224, 342)
                DialogFields(55) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1100108), StringTable.GetString(1145839), 225, 342)
                DialogFields(115) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1144296), StringTable.GetString(1144383), 343, 342)
                DialogFields(261) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1170599), StringTable.GetString(1170668), 345, 342)

                DialogFields(58) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1184312), StringTable.GetString(1184316), 511, 342)
                ' The file buttons fall into three groups of six. The first group (85 to 58) is
                ' built under SetMargins(LeftEdge, RightEdge2). The second (59 to 117) comes after
                ' LayoutColumns(507, 118, 339). The third (236 to 526) comes after
                ' LayoutColumns(691, 89, 339). Each LayoutColumns is preceded by RestorePage, and
                ' RestoreBackup(True) follows the last group. Each button is built under whatever
                ' DFncs settings are current at its call, so moving one across these calls changes
                ' its placement.
                DFncs.BackupPage(True)
                DFncs.RestorePage()
                DFncs.LayoutColumns(PageWidth, Column2Width, RightEdge2)
                DialogFields(59) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1184532), StringTable.GetString(1207319), 512, 342)
                DialogFields(54) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1163607), StringTable.GetString(1207296), 933, 342)

                DialogFields(238) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1162799), StringTable.GetString(1162853), 2696, 342)
                DialogFields(60) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1162840), StringTable.GetString(1162834), 935, 342)
                DialogFields(116) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1162827), StringTable.GetString(1162886), 934, 342)
                DialogFields(117) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1163002), StringTable.GetString(1162995), 937, 342)
                DFncs.RestorePage()
                DFncs.LayoutColumns(Column3Left, Column1Width, RightEdge2)

                DialogFields(236) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1171499), StringTable.GetString(1171475), 936, 342)
                DialogFields(57) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1171573), StringTable.GetString(1171616), 939, 342)
                DialogFields(56) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1171619), StringTable.GetString(1171708), 938, 342)
                DialogFields(233) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1171694), StringTable.GetString(1171682), 2481, 342)
                DialogFields(262) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1171733), StringTable.GetString(1177669), 2484, 342)
                DialogFields(526) = DFncs.BuildButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1177830), StringTable.GetString(1177914), 2485, 342)

                ' No other Case calls BackupPage, RestorePage, LayoutColumns or RestoreBackup.
                ' Both brackets in this Case open with BackupPage(True) and close with
                ' RestoreBackup(True).
                DFncs.RestoreBackup(True)

            Case 2655
                ' Cases 2655 to 2658 share this file name and a field count of 298.
                FileName = StringTable.GetString(1206300)
                nDialogFields = 298
                ' Index 631 is taken by the first sized label below and is the highest slot this
                ' Case writes.
                ReDim DialogFields(0 To 631)

                DFncs.SetPageVisibility(507, 160, True)

                ' msg and the two labels are fetched raw and joined before a single GetText call.
                ' The result feeds FormatCellRange, which cases 2655 to 2658 use for field 2 where
                ' the earlier Cases call FormatCellWithValue.
                Dim msg As String = StringTable.GetString(1206950)
                Dim LabelStr As String = StringTable.GetString(1206933)
                Dim LabelStr2 As String = StringTable.GetString(1206919)
                Dim nza As String = DFncs.GetText(msg & LabelStr & LabelStr2, "")
                ' FormatCellRange gets 1365 and 2697 here and ends in 85; cases 2656 to 2658 pass
                ' 2701, 2702 and 158.
                DialogFields(2) = DFncs.FormatCellRange(0, 1365, 2697, nza, 85)

                DialogFields(295) = DFncs.FormatPlain(StringTable.GetString(1207010))
                ' LabelStr4 is fetched before the label at 631 is built but is used only for field
                ' 16, which comes after it.
                Dim LabelStr3 As String = StringTable.GetString(1206996)
                Dim LabelStr4 As String = StringTable.GetString(1207203)
                ' String id 1206996 also feeds the first sized label of case 2656, which sits at
                ' index 634 there.
                DialogFields(631) = DFncs.BuildLabelSizedBasic(LabelStr3)

                DialogFields(16) = DFncs.BuildLabelSizedBasic(LabelStr4)
                DialogFields(21) = DFncs.FormatPlain(StringTable.GetString(1145833))
                ' Case 2655 builds the Studies range button but, unlike cases 2653 and 2656 to
                ' 2658, no Parameters button.
                DialogFields(25) = DFncs.BuildRangeButton(Enums._RangeType.Studies, StringTable.GetString(1112044), StringTable.GetString(1100121), 174, 175)
                DialogFields(147) = DFncs.FormatPlain(StringTable.GetString(1171519))
                DialogFields(8) = DFncs.BuildRangeButton(Enums._RangeType.TextReportNames, StringTable.GetString(1170996), StringTable.GetString(1205283), 1515, 2698)
                DialogFields(287) = DFncs.FormatPlain(StringTable.GetString(1126337))
                ' Each FormatRaw field comes directly before a range button: 297 before the
                ' ReportSections button and 298 before the AnalysesOptions button.
                DialogFields(297) = DFncs.FormatRaw(StringTable.GetString(1205374))
                DialogFields(7) = DFncs.BuildRangeButton(Enums._RangeType.ReportSections, StringTable.GetString(1205314), StringTable.GetString(1205430), 139, 2699)
                DialogFields(298) = DFncs.FormatRaw(StringTable.GetString(1205498))
                DialogFields(15) = DFncs.BuildRangeButton(Enums._RangeType.AnalysesOptions, StringTable.GetString(1205462), StringTable.GetString(1131123), 1548, 2700)
                ' The popup header is switched twice. (303, 85) is current for fields 307 and 4,
                ' and (173, 206) for the fields after them up to the next header call.
                DFncs.SetPopupPageHeader(303, 85)
                DialogFields(307) = DFncs.FormatPlain(StringTable.GetString(1205550))
                DialogFields(4) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1205742), StringTable.GetString(1205715))
                DFncs.SetPopupPageHeader(173, 206)
                DialogFields(268) = DFncs.FormatPlain(StringTable.GetString(1111827))
                DialogFields(3) = DFncs.BuildLabelTextBasic(StringTable.GetString(1135045), 1, 207)
                ' The label is tied to index 109, filled by the popup entry below. Keep the two
                ' indices equal.
                DialogFields(30) = DFncs.BuildLabelForIndex(109)
                DFncs.StartPopupPanel()
                DialogFields(109) = DFncs.BuildPopupFormEntry()
                DFncs.EndPopupPanel()
                ' LayoutDefault receives the array after the popup panel closes and before the
                ' closing block of five fields, the same point used in cases 2650, 2651 and 2656
                ' to 2658.
                PanelLayoutHelper.LayoutDefault(0, DialogFields, DFncs)

                DialogFields(11) = DFncs.BuildLabelA()
                DialogFields(98) = DFncs.BuildLabelC()
                DialogFields(296) = DFncs.FormatDefault()
                DialogFields(27) = DFncs.BuildLabelB()
                DialogFields(106) = DFncs.TextHeadingC()
                ' Titles 65 and 120 both pass 15, 210 and 211. String 1205835 of title 120 is
                ' repeated by footer 66.
                DialogFields(65) = DFncs.MakeTitle(StringTable.GetString(1205770), 15, 210, 211, 0, 0, 0)
                DialogFields(120) = DFncs.MakeTitle(StringTable.GetString(1205835), 15, 210, 211, 0, 0, 0)
                DialogFields(136) = DFncs.FormatPlain(StringTable.GetString(1143874))
                DialogFields(48) = DFncs.BuildFullButtonHeight(Enums._ButtonType.Options, StringTable.GetString(1163696), StringTable.GetString(1144032), 187, 0, 141)

                PanelLayoutHelper.LayoutPanel(1134, DialogFields, DFncs, 85)
                '------------------------------------------
                DFncs.SetPopupPageHeader(218, 116)
                ' TextHeadingE follows SetPopupPageHeader(218, 116), which is set right after
                ' LayoutPanel here and in cases 2656 to 2658.
                DialogFields(64) = DFncs.TextHeadingE()

                ' Footers 41 and 66 and text 121 are built under margins (173, 206), the same pair
                ' given to the popup header set for fields 268 onward.
                DFncs.SetMargins(173, 206)
                DialogFields(41) = DFncs.MakeFooter(StringTable.GetString(1112044), 15, 210, 219, 0, 0, 0)
                DialogFields(66) = DFncs.MakeFooter(StringTable.GetString(1205835), 15, 210, 219, 0, 0, 0)
                DialogFields(121) = DFncs.FormatPlain(StringTable.GetString(1206014))
                ' The footers above are built under margins (173, 206) and the file buttons below
                ' under (141, 309). SavePage sits between the two margin settings.
                DFncs.SavePage()
                DFncs.SetMargins(141, 309)

                ' These file buttons take only two strings each. Unlike the BuildButtonBasic file
                ' buttons of cases 2650, 2651 and 2653, they pass no trailing numbers.
                DialogFields(85) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1205966), StringTable.GetString(1206059))
                ' Field 55's second string is 1112044, the first string of the Studies range
                ' button. Field 58's second string 1144296 is the first string of file button 218
                ' in case 2650.
                DialogFields(55) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1204446), StringTable.GetString(1112044))
                DialogFields(58) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1204500), StringTable.GetString(1144296))
                DialogFields(56) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1204603), StringTable.GetString(1204579))
                DialogFields(51) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1204568), StringTable.GetString(1204563))

            ' Case 2656 sizes its array to 635 slots because its first sized label goes to index
            ' 634. Its page call SetPageVisibility(1850, 160, True) is repeated by cases 2657 and
            ' 2658.
            Case 2656
                FileName = StringTable.GetString(1206300)
                nDialogFields = 298
                ReDim DialogFields(0 To 634)

                DFncs.SetPageVisibility(1850, 160, True)

                Dim LabelStr As String = StringTable.GetString(1204661)
                Dim LabelStr2 As String = StringTable.GetString(1204642)
                Dim LabelStr3 As String = StringTable.GetString(1204733)
                Dim LabelStr4 As String = StringTable.GetString(1204697)
                ' The four parts are joined directly and passed through GetText once. Cases 2657
                ' and 2658 repeat this block unchanged.
                Dim nza As String = DFncs.GetText(LabelStr & LabelStr2 & LabelStr3 & LabelStr4, "")
                DialogFields(2) = DFncs.FormatCellRange(0, 2701, 2702, nza, 158)

                DialogFields(295) = DFncs.FormatPlain(StringTable.GetString(1207010))
                Dim LabelStr5 As String = StringTable.GetString(1206996)
                Dim LabelStr6 As String = StringTable.GetString(1204791)
                DialogFields(634) = DFncs.BuildLabelSizedBasic(LabelStr5)

                ' Field 104 takes the second sized label, which case 2655 places at index 16.
                DialogFields(104) = DFncs.BuildLabelSizedBasic(LabelStr6)
                ' Field 282 repeats the plain text 1207821 that case 2653 places at 137. Field 329
                ' after it is the 910 popup that case 2653 builds at index 6.
                DialogFields(282) = DFncs.FormatPlain(StringTable.GetString(1207821))
                DialogFields(329) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1173433), 1, 910, 2703, "", 137)
                ' Field 102 is a browse button with an empty sixth argument and 206, 0, 0 at the
                ' end, and cases 2657 and 2658 build it identically.
                DialogFields(102) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1204917), StringTable.GetString(1145744), 2704, 2705, "", 206, 0, 0)
                ' Plain texts 23, 21 and 272 reuse ids that case 2650 also places as plain text
                ' (1112061 and 1143867) and that case 2655 uses for field 21 (1145833).
                DialogFields(23) = DFncs.FormatPlain(StringTable.GetString(1112061))
                DialogFields(21) = DFncs.FormatPlain(StringTable.GetString(1145833))
                DialogFields(272) = DFncs.FormatPlain(StringTable.GetString(1143867))
                DialogFields(25) = DFncs.BuildRangeButton(Enums._RangeType.Studies, StringTable.GetString(1112044), StringTable.GetString(1100121), 174, 175)
                DialogFields(24) = DFncs.BuildRangeButton(Enums._RangeType.Parameters, StringTable.GetString(1100108), StringTable.GetString(1100103), 43, 176)
                DialogFields(273) = DFncs.FormatPlain(StringTable.GetString(1171519))
                DialogFields(8) = DFncs.BuildRangeButton(Enums._RangeType.TextReportNames, StringTable.GetString(1170996), StringTable.GetString(1205283), 1515, 2698)
                DialogFields(287) = DFncs.FormatPlain(StringTable.GetString(1126337))
                ' FormatRaw id 1209500 at 297 takes the place of case 2655's 1205374. The two
                ' range buttons after it are ReportSections and ChartOptions, ending in 1994 and
                ' 1995.
                DialogFields(297) = DFncs.FormatRaw(StringTable.GetString(1209500))
                DialogFields(12) = DFncs.BuildRangeButton(Enums._RangeType.ReportSections, StringTable.GetString(1209472), StringTable.GetString(1209560), 1518, 1994)
                DialogFields(7) = DFncs.BuildRangeButton(Enums._RangeType.ChartOptions, StringTable.GetString(1209545), StringTable.GetString(1205430), 139, 1995)
                ' The header switch from (303, 85) to (173, 206) around fields 307 and 4 is the
                ' same as in case 2655.
                DFncs.SetPopupPageHeader(303, 85)
                DialogFields(307) = DFncs.FormatPlain(StringTable.GetString(1205550))
                DialogFields(4) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1205742), StringTable.GetString(1205715))
                DFncs.SetPopupPageHeader(173, 206)
                DialogFields(268) = DFncs.FormatPlain(StringTable.GetString(1111827))
                DialogFields(3) = DFncs.BuildLabelTextBasic(StringTable.GetString(1135045), 1, 207)
                ' The label is tied to index 109, filled by the popup entry below. Keep the two
                ' indices equal.
                DialogFields(30) = DFncs.BuildLabelForIndex(109)
                DFncs.StartPopupPanel()
                DialogFields(109) = DFncs.BuildPopupFormEntry()
                DFncs.EndPopupPanel()
                PanelLayoutHelper.LayoutDefault(0, DialogFields, DFncs)

                ' In this closing block FormatDefault goes to 298, equal to nDialogFields, as it
                ' does in cases 2657 and 2658.
                DialogFields(11) = DFncs.BuildLabelA()
                DialogFields(98) = DFncs.BuildLabelC()
                DialogFields(298) = DFncs.FormatDefault()
                DialogFields(27) = DFncs.BuildLabelB()
                DialogFields(106) = DFncs.TextHeadingC()
                ' Titles 65 and 112 carry the Studies and Parameters range-button strings, 19
                ' passes 8, and 120 uses 1209608, which footer 66 repeats.
                DialogFields(65) = DFncs.MakeTitle(StringTable.GetString(1112044), 15, 210, 211, 0, 0, 0)
                DialogFields(112) = DFncs.MakeTitle(StringTable.GetString(1100108), 15, 210, 211, 0, 0, 0)
                ' This title passes 8 where the other titles pass 15. Cases 2657 and 2658 do the
                ' same for this string.
                DialogFields(19) = DFncs.MakeTitle(StringTable.GetString(1209628), 8, 210, 211, 0, 0, 0)
                DialogFields(120) = DFncs.MakeTitle(StringTable.GetString(1209608), 15, 210, 211, 0, 0, 0)
                DialogFields(136) = DFncs.FormatPlain(StringTable.GetString(1143874))
                DialogFields(48) = DFncs.BuildFullButtonHeight(Enums._ButtonType.Options, StringTable.GetString(1163696), StringTable.GetString(1144032), 187, 0, 141)

                PanelLayoutHelper.LayoutPanel(2706, DialogFields, DFncs, 85)
                '------------------------------------------
                DFncs.SetPopupPageHeader(218, 116)
                DialogFields(64) = DFncs.TextHeadingE()

                DFncs.SetMargins(173, 206)
                ' Footer 41 takes 1162641, the title string of case 2652. Cases 2655, 2657 and
                ' 2658 give footer 41 the id 1112044 instead.
                DialogFields(41) = DFncs.MakeFooter(StringTable.GetString(1162641), 15, 210, 219, 0, 0, 0)
                DialogFields(66) = DFncs.MakeFooter(StringTable.GetString(1209608), 15, 210, 219, 0, 0, 0)
                DialogFields(121) = DFncs.FormatPlain(StringTable.GetString(1206014))
                DFncs.SavePage()
                DFncs.SetMargins(141, 309)

                ' Of the six file buttons, 85, 55 and 58 match case 2655, and 115 and 57 are new.
                ' Field 56 has different strings from case 2655, and field 51 is not built in this
                ' Case.
                DialogFields(85) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1205966), StringTable.GetString(1206059))
                DialogFields(55) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1204446), StringTable.GetString(1112044))
                DialogFields(115) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209843), StringTable.GetString(1100108))
                DialogFields(58) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1204500), StringTable.GetString(1144296))
                DialogFields(57) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209795), StringTable.GetString(1209957))
                DialogFields(56) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209942), StringTable.GetString(1208729))

            ' Case 2657 sizes its array to 811 slots because its second sized label goes to index
            ' 810.
            Case 2657
                FileName = StringTable.GetString(1206300)
                nDialogFields = 298
                ReDim DialogFields(0 To 810)

                DFncs.SetPageVisibility(1850, 160, True)

                Dim LabelStr As String = StringTable.GetString(1204661)
                Dim LabelStr2 As String = StringTable.GetString(1204642)
                Dim LabelStr3 As String = StringTable.GetString(1204733)
                Dim LabelStr4 As String = StringTable.GetString(1204697)
                Dim nza As String = DFncs.GetText(LabelStr & LabelStr2 & LabelStr3 & LabelStr4, "")
                DialogFields(2) = DFncs.FormatCellRange(0, 2701, 2702, nza, 158)

                ' Positioned labels 62 and 208 share 2536, 0 and 1 and differ in 161 against 68,
                ' the same split as fields 147 and 110 in case 2653.
                DialogFields(62) = DFncs.BuildLabelPositioned(StringTable.GetString(1208938), 2536, 161, 0, 1)
                DialogFields(208) = DFncs.BuildLabelPositioned(StringTable.GetString(1208903), 2536, 68, 0, 1)
                DialogFields(295) = DFncs.FormatPlain(StringTable.GetString(1207010))
                ' Three sized-label strings are fetched here instead of two, and the labels land
                ' at 173, 810 and 14.
                Dim LabelStr5 As String = StringTable.GetString(1209051)
                Dim LabelStr6 As String = StringTable.GetString(1197568)
                Dim LabelStr7 As String = StringTable.GetString(1197728)
                DialogFields(173) = DFncs.BuildLabelSizedBasic(LabelStr5)

                DialogFields(810) = DFncs.BuildLabelSizedBasic(LabelStr6)
                DialogFields(14) = DFncs.BuildLabelSizedBasic(LabelStr7)
                DialogFields(282) = DFncs.FormatPlain(StringTable.GetString(1207821))
                ' Fields 329 and 102 are built exactly as in case 2656.
                DialogFields(329) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1173433), 1, 910, 2703, "", 137)
                DialogFields(102) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1204917), StringTable.GetString(1145744), 2704, 2705, "", 206, 0, 0)
                DialogFields(23) = DFncs.FormatPlain(StringTable.GetString(1112061))
                DialogFields(21) = DFncs.FormatPlain(StringTable.GetString(1145833))
                DialogFields(272) = DFncs.FormatPlain(StringTable.GetString(1143867))
                DialogFields(25) = DFncs.BuildRangeButton(Enums._RangeType.Studies, StringTable.GetString(1112044), StringTable.GetString(1100121), 174, 175)
                DialogFields(24) = DFncs.BuildRangeButton(Enums._RangeType.Parameters, StringTable.GetString(1100108), StringTable.GetString(1100103), 43, 176)
                DialogFields(273) = DFncs.FormatPlain(StringTable.GetString(1171519))
                DFncs.StartPopupPanel()
                ' Field 147 gets the same text as field 273 above, but it is built inside its own
                ' popup panel.
                DialogFields(147) = DFncs.FormatPlain(StringTable.GetString(1171519))
                DFncs.EndPopupPanel()
                ' The TextReportNames button takes string 1196069 and 2707, where case 2656 passes
                ' 1170996 and 2698. Field 6 adds a Selections range button that neither case 2655
                ' nor case 2656 builds.
                DialogFields(8) = DFncs.BuildRangeButton(Enums._RangeType.TextReportNames, StringTable.GetString(1196069), StringTable.GetString(1205283), 1515, 2707)
                DialogFields(6) = DFncs.BuildRangeButton(Enums._RangeType.Selections, StringTable.GetString(1196160), StringTable.GetString(1131123), 2708, 2709)

                DialogFields(287) = DFncs.FormatPlain(StringTable.GetString(1126337))
                DialogFields(297) = DFncs.FormatRaw(StringTable.GetString(1209500))
                ' The range-button types change from ReportSections and ChartOptions in case 2656
                ' to SectionGroups and GraphOptions, with last values 2710 and 2711.
                DialogFields(12) = DFncs.BuildRangeButton(Enums._RangeType.SectionGroups, StringTable.GetString(1209472), StringTable.GetString(1209560), 1518, 2710)
                DialogFields(7) = DFncs.BuildRangeButton(Enums._RangeType.GraphOptions, StringTable.GetString(1209545), StringTable.GetString(1205430), 139, 2711)
                DFncs.SetPopupPageHeader(303, 85)
                DialogFields(307) = DFncs.FormatPlain(StringTable.GetString(1205550))
                DialogFields(4) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1205742), StringTable.GetString(1205715))
                DFncs.SetPopupPageHeader(173, 206)
                DialogFields(268) = DFncs.FormatPlain(StringTable.GetString(1111827))
                DialogFields(3) = DFncs.BuildLabelTextBasic(StringTable.GetString(1135045), 1, 207)
                ' The label is tied to index 109, filled by the popup entry below. Keep the two
                ' indices equal.
                DialogFields(30) = DFncs.BuildLabelForIndex(109)
                DFncs.StartPopupPanel()
                DialogFields(109) = DFncs.BuildPopupFormEntry()
                DFncs.EndPopupPanel()
                ' Cases 2657 and 2658 pass 1 here, unlike the 0 in the earlier cases.
                PanelLayoutHelper.LayoutDefault(1, DialogFields, DFncs)

                DialogFields(11) = DFncs.BuildLabelA()
                DialogFields(98) = DFncs.BuildLabelC()
                DialogFields(298) = DFncs.FormatDefault()
                DialogFields(27) = DFncs.BuildLabelB()
                DialogFields(106) = DFncs.TextHeadingC()
                DialogFields(65) = DFncs.MakeTitle(StringTable.GetString(1112044), 15, 210, 211, 0, 0, 0)
                DialogFields(112) = DFncs.MakeTitle(StringTable.GetString(1100108), 15, 210, 211, 0, 0, 0)
                DialogFields(19) = DFncs.MakeTitle(StringTable.GetString(1209628), 8, 210, 211, 0, 0, 0)
                DialogFields(120) = DFncs.MakeTitle(StringTable.GetString(1209608), 15, 210, 211, 0, 0, 0)
                ' Title 107, with string 1196615, appears in this Case and in case 2658. The same
                ' id is used by footer 9 and as the second string of file button 59.
                DialogFields(107) = DFncs.MakeTitle(StringTable.GetString(1196615), 15, 210, 211, 0, 0, 0)
                DialogFields(136) = DFncs.FormatPlain(StringTable.GetString(1143874))
                DialogFields(48) = DFncs.BuildFullButtonHeight(Enums._ButtonType.Options, StringTable.GetString(1163696), StringTable.GetString(1144032), 187, 0, 141)

                PanelLayoutHelper.LayoutPanel(2712, DialogFields, DFncs, 85)
                '------------------------------------------
                DFncs.SetPopupPageHeader(218, 116)
                DialogFields(64) = DFncs.TextHeadingE()

                DFncs.SetMargins(173, 206)
                DialogFields(41) = DFncs.MakeFooter(StringTable.GetString(1112044), 15, 210, 219, 0, 0, 0)
                ' Footers 10 and 9 appear here and in case 2658, and footer 41 keeps 1112044 as in
                ' case 2655.
                DialogFields(10) = DFncs.MakeFooter(StringTable.GetString(1100108), 15, 210, 219, 0, 0, 0)
                DialogFields(66) = DFncs.MakeFooter(StringTable.GetString(1209608), 15, 210, 219, 0, 0, 0)
                DialogFields(9) = DFncs.MakeFooter(StringTable.GetString(1196615), 15, 210, 219, 0, 0, 0)
                DialogFields(121) = DFncs.FormatPlain(StringTable.GetString(1206014))
                DFncs.SavePage()
                DFncs.SetMargins(141, 309)

                ' Of the seven file buttons, 58 and 59 get new strings here, while 85, 115, 55, 57
                ' and 56 match case 2656.
                DialogFields(85) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1205966), StringTable.GetString(1206059))
                DialogFields(58) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1203739), StringTable.GetString(1222377))
                DialogFields(59) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1220766), StringTable.GetString(1196615))
                DialogFields(115) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209843), StringTable.GetString(1100108))
                DialogFields(55) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1204446), StringTable.GetString(1112044))
                DialogFields(57) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209795), StringTable.GetString(1209957))
                DialogFields(56) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209942), StringTable.GetString(1208729))

            ' Case 2658 follows case 2657 call for call except for the sized labels, the
            ' TextReportNames string and file button 85. Its array has 330 slots because popup 329
            ' is its highest index.
            Case 2658
                FileName = StringTable.GetString(1206300)
                nDialogFields = 298
                ReDim DialogFields(0 To 329)

                DFncs.SetPageVisibility(1850, 160, True)

                Dim LabelStr As String = StringTable.GetString(1204661)
                Dim LabelStr2 As String = StringTable.GetString(1204642)
                Dim LabelStr3 As String = StringTable.GetString(1204733)
                Dim LabelStr4 As String = StringTable.GetString(1204697)
                Dim nza As String = DFncs.GetText(LabelStr & LabelStr2 & LabelStr3 & LabelStr4, "")
                DialogFields(2) = DFncs.FormatCellRange(0, 2701, 2702, nza, 158)

                DialogFields(62) = DFncs.BuildLabelPositioned(StringTable.GetString(1208938), 2536, 161, 0, 1)
                DialogFields(208) = DFncs.BuildLabelPositioned(StringTable.GetString(1208903), 2536, 68, 0, 1)
                DialogFields(295) = DFncs.FormatPlain(StringTable.GetString(1207010))
                Dim LabelStr5 As String = StringTable.GetString(1221482)
                Dim LabelStr6 As String = StringTable.GetString(1221514)
                ' Only two sized labels are built here, at 14 and 17, where case 2657 builds three
                ' at 173, 810 and 14.
                DialogFields(14) = DFncs.BuildLabelSizedBasic(LabelStr5)
                DialogFields(17) = DFncs.BuildLabelSizedBasic(LabelStr6)
                DialogFields(282) = DFncs.FormatPlain(StringTable.GetString(1207821))
                DialogFields(329) = DFncs.BuildTypedButtonHeight(Enums._ButtonType.Popup, StringTable.GetString(1173433), 1, 910, 2703, "", 137)
                DialogFields(102) = DFncs.BuildButtonSimple(Enums._ButtonType.Browse, StringTable.GetString(1204917), StringTable.GetString(1145744), 2704, 2705, "", 206, 0, 0)
                DialogFields(23) = DFncs.FormatPlain(StringTable.GetString(1112061))
                DialogFields(21) = DFncs.FormatPlain(StringTable.GetString(1145833))
                DialogFields(272) = DFncs.FormatPlain(StringTable.GetString(1143867))
                DialogFields(25) = DFncs.BuildRangeButton(Enums._RangeType.Studies, StringTable.GetString(1112044), StringTable.GetString(1100121), 174, 175)
                DialogFields(24) = DFncs.BuildRangeButton(Enums._RangeType.Parameters, StringTable.GetString(1100108), StringTable.GetString(1100103), 43, 176)
                DialogFields(273) = DFncs.FormatPlain(StringTable.GetString(1171519))
                DFncs.StartPopupPanel()
                DialogFields(147) = DFncs.FormatPlain(StringTable.GetString(1171519))
                DFncs.EndPopupPanel()
                ' This TextReportNames button takes string id 1228213 where case 2657 passes
                ' 1196069; its other arguments are the same.
                DialogFields(8) = DFncs.BuildRangeButton(Enums._RangeType.TextReportNames, StringTable.GetString(1228213), StringTable.GetString(1205283), 1515, 2707)
                DialogFields(6) = DFncs.BuildRangeButton(Enums._RangeType.Selections, StringTable.GetString(1196160), StringTable.GetString(1131123), 2708, 2709)
                DialogFields(287) = DFncs.FormatPlain(StringTable.GetString(1126337))
                DialogFields(297) = DFncs.FormatRaw(StringTable.GetString(1209500))
                DialogFields(12) = DFncs.BuildRangeButton(Enums._RangeType.SectionGroups, StringTable.GetString(1209472), StringTable.GetString(1209560), 1518, 2710)
                DialogFields(7) = DFncs.BuildRangeButton(Enums._RangeType.GraphOptions, StringTable.GetString(1209545), StringTable.GetString(1205430), 139, 2711)
                DFncs.SetPopupPageHeader(303, 85)
                DialogFields(307) = DFncs.FormatPlain(StringTable.GetString(1205550))
                DialogFields(4) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1205742), StringTable.GetString(1205715))
                DFncs.SetPopupPageHeader(173, 206)
                DialogFields(268) = DFncs.FormatPlain(StringTable.GetString(1111827))
                DialogFields(3) = DFncs.BuildLabelTextBasic(StringTable.GetString(1135045), 1, 207)
                ' The label is tied to index 109, filled by the popup entry below. Keep the two
                ' indices equal.
                DialogFields(30) = DFncs.BuildLabelForIndex(109)
                DFncs.StartPopupPanel()
                DialogFields(109) = DFncs.BuildPopupFormEntry()
                DFncs.EndPopupPanel()
                PanelLayoutHelper.LayoutDefault(1, DialogFields, DFncs)

                DialogFields(11) = DFncs.BuildLabelA()
                DialogFields(98) = DFncs.BuildLabelC()
                DialogFields(298) = DFncs.FormatDefault()
                DialogFields(27) = DFncs.BuildLabelB()
                DialogFields(106) = DFncs.TextHeadingC()
                DialogFields(65) = DFncs.MakeTitle(StringTable.GetString(1112044), 15, 210, 211, 0, 0, 0)
                DialogFields(112) = DFncs.MakeTitle(StringTable.GetString(1100108), 15, 210, 211, 0, 0, 0)
                DialogFields(19) = DFncs.MakeTitle(StringTable.GetString(1209628), 8, 210, 211, 0, 0, 0)
                DialogFields(120) = DFncs.MakeTitle(StringTable.GetString(1209608), 15, 210, 211, 0, 0, 0)
                DialogFields(107) = DFncs.MakeTitle(StringTable.GetString(1196615), 15, 210, 211, 0, 0, 0)
                DialogFields(136) = DFncs.FormatPlain(StringTable.GetString(1143874))
                DialogFields(48) = DFncs.BuildFullButtonHeight(Enums._ButtonType.Options, StringTable.GetString(1163696), StringTable.GetString(1144032), 187, 0, 141)

                PanelLayoutHelper.LayoutPanel(2712, DialogFields, DFncs, 85)
                '------------------------------------------
                DFncs.SetPopupPageHeader(218, 116)
                DialogFields(64) = DFncs.TextHeadingE()

                DFncs.SetMargins(173, 206)
                DialogFields(41) = DFncs.MakeFooter(StringTable.GetString(1112044), 15, 210, 219, 0, 0, 0)
                DialogFields(10) = DFncs.MakeFooter(StringTable.GetString(1100108), 15, 210, 219, 0, 0, 0)
                DialogFields(66) = DFncs.MakeFooter(StringTable.GetString(1209608), 15, 210, 219, 0, 0, 0)
                DialogFields(9) = DFncs.MakeFooter(StringTable.GetString(1196615), 15, 210, 219, 0, 0, 0)
                DialogFields(121) = DFncs.FormatPlain(StringTable.GetString(1206014))
                DFncs.SavePage()
                DFncs.SetMargins(141, 309)

                ' This is the only button in case 2658 whose first string differs from case 2657.
                DialogFields(85) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1226985), StringTable.GetString(1206059))
                DialogFields(58) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1203739), StringTable.GetString(1222377))
                DialogFields(59) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1220766), StringTable.GetString(1196615))
                DialogFields(115) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209843), StringTable.GetString(1100108))
                DialogFields(55) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1204446), StringTable.GetString(1112044))
                DialogFields(57) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209795), StringTable.GetString(1209957))
                DialogFields(56) = DFncs.BuildFullButtonBasic(Enums._ButtonType.Browse, StringTable.GetString(1209942), StringTable.GetString(1208729))

        End Select
    End Sub
End Module
