Option Explicit On
Imports PASS_2025.Enums

Partial Module ToolbarBuilder
    ''' <summary>
    ''' Builds the option panel for the procedure chosen by ocx. On a match it returns the form name
    ''' in frm and the slot count in dlg_i. It also replaces grpbut with a new array filled with the
    ''' panel's controls, and passes page, spacing and margin settings to oDia along the way. frm,
    ''' dlg_i and grpbut are ByRef because they are replaced, not just read. When ocx matches no
    ''' Case, none of the ByRef arguments is touched and the caller keeps its old values.
    ''' </summary>
    Public Sub BuildLayout(ByRef ocx As Integer, ByRef frm As String, ByRef dlg_i As Integer, ByRef grpbut() As String, ByRef oDia As PanelLayoutHelper.PanelState)
        ' part1 to part5 and joined are reused by several Cases and several steps. Each join reads
        ' whatever was last stored, so the order of assignments matters.
        Dim part1 As String = Nothing, part2 As String = Nothing, part3 As String = Nothing, part4 As String = Nothing
        ' Each metrics variable below is read by only one Case or one dispatch loop: layoutA here
        ' in the first Case, layoutB in the + 1 Case, layoutE in the + 4 Case and layoutG in the +
        ' 6 Case, with layoutF and layoutH inside the two loops. They are ordinary locals, so
        ' every call to BuildLayout starts them afresh. A field set for one procedure can never
        ' reach another procedure's layout call.
        Dim layoutA As PanelLayoutHelper.LayoutMetrics
        ' styleA is filled with eleven fields in the first Case and goes only to LayoutPanelA.
        ' styleG is the other value handed to that helper, in the + 6 Case. Because each Case uses
        ' its own variable, editing the fields of one never shifts the layout of the other, even
        ' though both share the StyleMetrics type.
        Dim styleA As PanelLayoutHelper.StyleMetrics
        ' layoutB takes its Width, RightMargin and RowHeight from ConstantHashValue(420), (499)
        ' and (816). The other straight-line LayoutWithStyle calls, with layoutA, layoutE and
        ' layoutG, all use (203), (204) and (821) for those fields. layoutB is therefore the value
        ' to check when the + 1 Case lays out differently from its neighbours.
        Dim layoutB As PanelLayoutHelper.LayoutMetrics
        ' spacingB is the only SpacingMetrics value in the method. It gets twenty-eight Margin
        ' fields in the + 1 Case and is read only by that Case's single LayoutWithSpacing call, so
        ' no other procedure depends on its contents.
        Dim spacingB As PanelLayoutHelper.SpacingMetrics
        ' styleC serves LayoutGridC in the + 2 Case, and styleD serves it in the + 3 Case. They
        ' are declared on one line but used independently. styleD sets only Offset2 and Offset3,
        ' while styleC sets eight fields, Offset3 among them but not Offset2, so copying fields
        ' from one to the other changes that procedure's grid.
        Dim styleC As PanelLayoutHelper.StyleMetrics, styleD As PanelLayoutHelper.StyleMetrics
        ' layoutE goes to LayoutWithStyle in the + 4 Case with the same three field values as
        ' layoutA. That call, however, passes ConstantHashValue(7) as its first argument, where
        ' the first and + 6 Cases pass (0) and the loop steps pass (1).
        Dim layoutE As PanelLayoutHelper.LayoutMetrics
        ' styleE is the only style value that sets Tint6 and Shade1. It is handed to LayoutGridC
        ' in the + 4 Case, whose last argument is ConstantHashValue(7) instead of the (1) passed
        ' by the + 2 Case, the + 3 Case and both loop calls of that helper.
        Dim styleE As PanelLayoutHelper.StyleMetrics
        ' layoutF is assigned only inside the first dispatch loop. The step that uses it sets
        ' LeftMargin alone and then calls LayoutWithStyle with first argument
        ' ConstantHashValue(1). layoutH plays the same part in the second loop and is also set and
        ' used within one step. Neither of them depends on chain order the way styleF and styleH
        ' do.
        Dim layoutF As PanelLayoutHelper.LayoutMetrics
        ' styleF collects fields from two different steps of the first dispatch loop: Offset2,
        ' Offset3 and Tint2 in one, and Tint3 to Tint5 in the step that calls LayoutGridC. It is a
        ' method-level local, so a field set in an earlier pass stays in it across later passes
        ' and across a Case Else restart.
        Dim styleF As PanelLayoutHelper.StyleMetrics
        ' layoutG is set and used only in the + 6 Case, with the same three field values as
        ' layoutA and layoutE.
        Dim layoutG As PanelLayoutHelper.LayoutMetrics
        ' styleG receives six fields whose values match, field for field, the first six fields set
        ' on styleE. Unlike styleE, it goes to LayoutPanelA rather than to LayoutGridC.
        Dim styleG As PanelLayoutHelper.StyleMetrics
        ' layoutH is the second loop's counterpart of layoutF: only LeftMargin is set, and that
        ' happens in the same step as its LayoutWithStyle call.
        Dim layoutH As PanelLayoutHelper.LayoutMetrics
        ' styleH is written in one step of the second loop and read by LayoutGridC in another. Its
        ' six fields carry exactly the values that styleF receives across its two steps in the
        ' first loop.
        Dim styleH As PanelLayoutHelper.StyleMetrics
        ' joined is overwritten by every String.Concat in the method and read immediately
        ' afterwards, either inside ResolveText for a header cell or as the text of a list button.
        ' Nothing reads it across Cases or across loop steps. Each join line and its reader must
        ' stay together, because inserting another join between them would hand the reader the
        ' wrong text.
        Dim joined As String
        ' part5 is assigned only immediately before a five-part join: in the + 2 and + 3 Cases and
        ' in one step of each loop. It is read only by that join. Unlike part1 to part4, it never
        ' carries a value from one step to another.
        Dim part5 As String

        ' Each Case label is a function call evaluated at run time, and the labels are tried in
        ' order. If two labels ever give the same number, only the first of those Cases runs. The
        ' labels written as ConstantHashValue(678) plus a small offset keep those procedures on
        ' consecutive codes.
        Select Case ocx

            ' Both procedures share the form name, the slot count, the divider block, the layout
            ' calls and the footer structure. Everything that differs between them sits in the
            ' If/ElseIf pairs below. Adding a third value to this label list without a matching
            ' ElseIf in each pair would leave that procedure's branch-only slots unset and skip
            ' its LayoutPanelA call.
            Case ConstantTable2.ConstantHashValue(678), ConstantTable2.ConstantHashValue(3851)
                ' frm is the first ByRef argument replaced. A caller that passed a variable sees
                ' the new name at once. If any builder below throws, the caller is left holding
                ' this form name and the new slot count, together with a grpbut filled only up to
                ' the failing call.
                frm = StringTable.GetString(3416721)
                ' dlg_i must be set before the ReDim that reads it; in the other order the array
                ' would be sized from whatever count the caller passed in. Worked example with
                ' made-up results: if ConstantHashValue(44) gave 50 and ConstantHashValue(1) gave
                ' 1, the ReDim bound would be 50 + 1 - 1 = 50, giving 51 slots numbered 0 to 50.
                dlg_i = ConstantTable2.ConstantHashValue(44)
                ' ReDim without Preserve throws away the array the caller passed in, so every slot
                ' not assigned below is Nothing. The upper bound is dlg_i + ConstantHashValue(1) -
                ' 1. Every grpbut index used in this Case must stay at or below it, or the
                ' assignment raises IndexOutOfRangeException.
                ReDim grpbut(dlg_i + ConstantTable2.ConstantHashValue(1) - 1)
                ' The Case matched exactly one of these two values, so exactly one of the two
                ' branches runs. The branches fill the same slots and differ only in the ids and
                ' texts they pass. The shared code after End If can therefore rely on those slots
                ' being set.
                If ocx = ConstantTable2.ConstantHashValue(678) Then
                    ' The third argument turns ConstantHashValue(1) into a Boolean: a nonzero
                    ' result passes True and zero passes False. In the SetPageVisibility call made
                    ' right after each ReDim in the method, the second argument is always
                    ' ConstantHashValue(160). Only the first value changes between the two
                    ' procedures: ConstantHashValue(265) here and (2773) in the other branch.
                    oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(265), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                    ' VB evaluates the arguments left to right before making the call, so
                    ' oDia.ResolveText runs before FormatCellRange, and any change it makes to
                    ' oDia happens first. The two procedures pass ids ConstantHashValue(4873) and
                    ' (4874) here, and (4875) and (4876) in the other branch. The header string
                    ' 3416802, the leading (12) and the final (116) are shared.
                    grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellRange(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(4873), ConstantTable2.ConstantHashValue(4874), oDia.ResolveText(StringTable.GetString(3416802), ""), ConstantTable2.ConstantHashValue(116))
                    grpbut(ConstantTable2.ConstantHashValue(220)) = oDia.FormatPlain(StringTable.GetString(3416776))
                    ' CType from an Integer to the _ButtonType enum does not check that the number
                    ' names a defined member. An unexpected ConstantHashValue result therefore
                    ' passes through as an undefined enum value instead of failing here. Compared
                    ' with the other branch, only the fifth argument changes:
                    ' ConstantHashValue(4379) here and (4387) there.
                    grpbut(ConstantTable2.ConstantHashValue(107)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3416890), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2960), ConstantTable2.ConstantHashValue(4379), StringTable.GetString(3416868), ConstantTable2.ConstantHashValue(245))
                    ' Both branches put a type-7 button in slot ConstantHashValue(90) with the
                    ' same final argument (338). Only the two text ids change: 3416858 and 3416841
                    ' here, against 3423291 and 3423274 in the other branch.
                    grpbut(ConstantTable2.ConstantHashValue(90)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3416858), StringTable.GetString(3416841), ConstantTable2.ConstantHashValue(338))
                    grpbut(ConstantTable2.ConstantHashValue(93)) = oDia.FormatPlain(StringTable.GetString(3416931))
                    ' Its second text, 3417084, is reused by the slot ConstantHashValue(6) buttons
                    ' of the + 2, + 5, + 6 and ConstantHashValue(332) procedures. Editing that
                    ' string changes all of those buttons, not only this one.
                    grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3416981), StringTable.GetString(3417084), ConstantTable2.ConstantHashValue(149))
                ElseIf ocx = ConstantTable2.ConstantHashValue(3851) Then
                    oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(2773), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                    grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellRange(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(4875), ConstantTable2.ConstantHashValue(4876), oDia.ResolveText(StringTable.GetString(3416802), ""), ConstantTable2.ConstantHashValue(116))
                    grpbut(ConstantTable2.ConstantHashValue(220)) = oDia.FormatPlain(StringTable.GetString(3416776))
                    grpbut(ConstantTable2.ConstantHashValue(107)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3416890), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2960), ConstantTable2.ConstantHashValue(4387), StringTable.GetString(3416868), ConstantTable2.ConstantHashValue(245))
                    grpbut(ConstantTable2.ConstantHashValue(90)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423291), StringTable.GetString(3423274), ConstantTable2.ConstantHashValue(338))
                    grpbut(ConstantTable2.ConstantHashValue(93)) = oDia.FormatPlain(StringTable.GetString(3416931))
                    grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3423358), StringTable.GetString(3417084), ConstantTable2.ConstantHashValue(149))
                End If
                ' From here on, the lines run for both procedures. The texts 3423337 and 3423313
                ' appear in this order, each through FormatPlain, just before the type-3 range
                ' field in every straight-line Case (those without a dispatch loop). A change to
                ' one of those labels has to be repeated across those Cases.
                grpbut(ConstantTable2.ConstantHashValue(23)) = oDia.FormatPlain(StringTable.GetString(3423337))
                grpbut(ConstantTable2.ConstantHashValue(356)) = oDia.FormatPlain(StringTable.GetString(3423313))
                ' The last two arguments, ConstantHashValue(174) and (175), are the same for every
                ' type-3 range field in the method. The second text differs: 3423416 here and in
                ' the + 2 Case, and 3422393 in the other procedures.
                grpbut(ConstantTable2.ConstantHashValue(15)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3423297), StringTable.GetString(3423416), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' The type-4 range field ends with ConstantHashValue(176) here and in most other
                ' procedures; the + 3 Case is the exception with (4889). Its first text, 3423420,
                ' is also the string of the second title and second footer in several Cases, so
                ' renaming it affects them too.
                grpbut(ConstantTable2.ConstantHashValue(7)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3423420), StringTable.GetString(3423411), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                grpbut(ConstantTable2.ConstantHashValue(198)) = oDia.FormatPlain(StringTable.GetString(3423400))
                ' This type-120 range field appears again in the + 1 Case with the same fourth
                ' argument and final id, (274) and (4118). There, however, its second text is
                ' 3422460 instead of 3423372.
                grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(3423396), StringTable.GetString(3423372), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(4118))
                ' Both procedures fill slot ConstantHashValue(18). They differ only in the range
                ' type and the final id.
                If ocx = ConstantTable2.ConstantHashValue(678) Then
                    ' The range type and the final id are chosen per procedure:
                    ' ConstantHashValue(90) with (4380) here, and (91) with (4377) in the other
                    ' branch. The + 2 Case builds its slot ConstantHashValue(18) field with
                    ' exactly the same two pairs, keyed on its own branch test.
                    grpbut(ConstantTable2.ConstantHashValue(18)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(90), _RangeType), StringTable.GetString(3423487), StringTable.GetString(3423463), ConstantTable2.ConstantHashValue(4877), ConstantTable2.ConstantHashValue(4380))
                ElseIf ocx = ConstantTable2.ConstantHashValue(3851) Then
                    grpbut(ConstantTable2.ConstantHashValue(18)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(91), _RangeType), StringTable.GetString(3423487), StringTable.GetString(3423463), ConstantTable2.ConstantHashValue(4877), ConstantTable2.ConstantHashValue(4377))
                End If
                grpbut(ConstantTable2.ConstantHashValue(89)) = oDia.FormatPlain(StringTable.GetString(3423451))
                ' The tool button type is cast from ConstantHashValue(12) and, like the other enum
                ' casts, is not range-checked. The + 2 Case uses the same type and the same slot
                ' index, while the + 4 Case uses type (8) in slot (113).
                grpbut(ConstantTable2.ConstantHashValue(19)) = oDia.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                If ocx = ConstantTable2.ConstantHashValue(678) Then
                    ' All six range fields in this If/ElseIf share type ConstantHashValue(92), the
                    ' second texts 3423540, 3423509 and 3423605, and the fourth arguments (803),
                    ' (194) and (2965). Between the branches the final ids always change. The
                    ' first texts change only for the first two fields; the third field keeps
                    ' 3423497 in both.
                    grpbut(ConstantTable2.ConstantHashValue(92)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3423447), StringTable.GetString(3423540), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4122))
                    grpbut(ConstantTable2.ConstantHashValue(4)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3423528), StringTable.GetString(3423509), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(4121))
                    grpbut(ConstantTable2.ConstantHashValue(25)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3423497), StringTable.GetString(3423605), ConstantTable2.ConstantHashValue(2965), ConstantTable2.ConstantHashValue(4125))
                ElseIf ocx = ConstantTable2.ConstantHashValue(3851) Then
                    grpbut(ConstantTable2.ConstantHashValue(92)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3423593), StringTable.GetString(3423540), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4878))
                    grpbut(ConstantTable2.ConstantHashValue(4)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3423574), StringTable.GetString(3423509), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(4879))
                    grpbut(ConstantTable2.ConstantHashValue(25)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3423497), StringTable.GetString(3423605), ConstantTable2.ConstantHashValue(2965), ConstantTable2.ConstantHashValue(4880))
                End If
                ' The second value, ConstantHashValue(206), is the same in every SetSpacing call
                ' that precedes a divider block; only the first value varies per procedure. The
                ' same pair (16, 206) is passed again to SetMargins before the footers of this
                ' Case.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(16), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(209)) = oDia.FormatPlain(StringTable.GetString(3423650))
                ' BuildLabelTextBasic receives identical arguments wherever it is called in the
                ' method: text 3423631, ConstantHashValue(1) and (207). A change to this label has
                ' to be made in each procedure, including the two dispatch loops.
                grpbut(ConstantTable2.ConstantHashValue(3)) = oDia.BuildLabelTextBasic(StringTable.GetString(3423631), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The index given to BuildLabelForIndex is the slot the divider is stored in two
                ' lines down. Change the two together or the label points at another control.
                grpbut(ConstantTable2.ConstantHashValue(30)) = oDia.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                ' The divider is the only control placed between BeginGroup and EndGroup. Keep the
                ' two calls paired.
                oDia.BeginGroup()
                ' BuildDivider takes no arguments. The divider is linked to its label only through
                ' the slot number, which BuildLabelForIndex receives before the divider is even
                ' built.
                grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.BuildDivider()
                oDia.EndGroup()
                ' Only Width, RightMargin and RowHeight are set. The other fields of layoutA keep
                ' the defaults they had when declared, and LayoutWithStyle receives the whole
                ' value.
                layoutA.Width = ConstantTable2.ConstantHashValue(203)
                layoutA.RightMargin = ConstantTable2.ConstantHashValue(204)
                layoutA.RowHeight = ConstantTable2.ConstantHashValue(821)
                ' LayoutWithStyle is handed grpbut after the divider and before the label and
                ' heading slots that follow. Arrays are reference types, so any slot the helper
                ' writes lands in the same array this Case keeps filling. A slot it writes that
                ' this Case assigns later would be replaced by the later line.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(0), layoutA, grpbut, oDia)
                ' The five calls from BuildLabelA to TextHeadingC come in this order (A, C,
                ' FormatDefault, B, TextHeadingC) in every procedure, with different slot numbers.
                ' In the two dispatch loops, the first three and the last two sit in separate
                ' steps, so their relative order there depends on the chain.
                grpbut(ConstantTable2.ConstantHashValue(206)) = oDia.BuildLabelA()
                grpbut(ConstantTable2.ConstantHashValue(98)) = oDia.BuildLabelC()
                ' This slot index is the same value as dlg_i. The sizing above provides slot dlg_i
                ' only when ConstantHashValue(1) is at least 1.
                grpbut(ConstantTable2.ConstantHashValue(44)) = oDia.FormatDefault()
                grpbut(ConstantTable2.ConstantHashValue(27)) = oDia.BuildLabelB()
                grpbut(ConstantTable2.ConstantHashValue(524)) = oDia.TextHeadingC()
                ' Each title built here has a footer made from the same string id further down:
                ' 3423731 here, and 3423713 or 3423698 in the branches. Change both when renaming.
                grpbut(ConstantTable2.ConstantHashValue(65)) = oDia.MakeTitle(StringTable.GetString(3423731), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                If ocx = ConstantTable2.ConstantHashValue(678) Then
                    ' Only the string id differs between the two branch titles. Each procedure's
                    ' footer below repeats its own id.
                    grpbut(ConstantTable2.ConstantHashValue(120)) = oDia.MakeTitle(StringTable.GetString(3423713), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ElseIf ocx = ConstantTable2.ConstantHashValue(3851) Then
                    grpbut(ConstantTable2.ConstantHashValue(120)) = oDia.MakeTitle(StringTable.GetString(3423698), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                End If
                grpbut(ConstantTable2.ConstantHashValue(46)) = oDia.FormatPlain(StringTable.GetString(3423793))
                ' This button gets the same six arguments in every straight-line Case and in the
                ' second dispatch loop, always right after FormatPlain 3423793. The first loop
                ' builds slot ConstantHashValue(48) with BuildSpacedButtonSimple instead.
                grpbut(ConstantTable2.ConstantHashValue(48)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3423782), StringTable.GetString(3423772), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Eleven style fields are set. Those not listed keep their defaults and still
                ' reach LayoutPanelA.
                styleA.Offset3 = ConstantTable2.ConstantHashValue(110)
                styleA.Tint2 = ConstantTable2.ConstantHashValue(213)
                styleA.Tint3 = ConstantTable2.ConstantHashValue(111)
                styleA.Tint4 = ConstantTable2.ConstantHashValue(118)
                styleA.Tint5 = ConstantTable2.ConstantHashValue(108)
                styleA.Gap3 = ConstantTable2.ConstantHashValue(146)
                styleA.Gap4 = ConstantTable2.ConstantHashValue(248)
                styleA.Inset5 = ConstantTable2.ConstantHashValue(251)
                styleA.Inset7 = ConstantTable2.ConstantHashValue(214)
                styleA.Offset4 = ConstantTable2.ConstantHashValue(199)
                styleA.Inset1 = ConstantTable2.ConstantHashValue(221)
                ' The two procedures differ here only in the first argument. styleA and the final
                ' argument are shared.
                If ocx = ConstantTable2.ConstantHashValue(678) Then
                    ' All eleven styleA fields are assigned by this point; moving any of those
                    ' assignment lines below this call would drop that field from the layout. The
                    ' helper receives grpbut after the titles are built and before the footers.
                    ' Its last argument, ConstantHashValue(238), is shared by both procedures.
                    PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(4881), styleA, grpbut, oDia, ConstantTable2.ConstantHashValue(238))
                ElseIf ocx = ConstantTable2.ConstantHashValue(3851) Then
                    PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(4882), styleA, grpbut, oDia, ConstantTable2.ConstantHashValue(238))
                End If
                ' Both values here are ConstantHashValue(218). The sequence SetSpacing,
                ' TextHeadingE, SetMargins opens the footer section in this Case and in the + 1, +
                ' 4 and + 6 Cases. The + 2 and + 3 Cases go from SetSpacing and TextHeadingE
                ' straight to their footers.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(218))
                grpbut(ConstantTable2.ConstantHashValue(64)) = oDia.TextHeadingE()
                ' (16, 206) repeats the values of the SetSpacing call ahead of the divider block.
                ' The + 1, + 4 and + 6 Cases keep the same match with their own first value. In
                ' the whole method, SetMargins gets a second value of (206) whenever titles or
                ' footers follow, and (309) whenever footer buttons follow.
                oDia.SetMargins(ConstantTable2.ConstantHashValue(16), ConstantTable2.ConstantHashValue(206))
                ' Slot ConstantHashValue(41) holds the first footer in every procedure. Here it
                ' repeats the title's string 3423731 with (219) in place of (211).
                grpbut(ConstantTable2.ConstantHashValue(41)) = oDia.MakeFooter(StringTable.GetString(3423731), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                If ocx = ConstantTable2.ConstantHashValue(678) Then
                    grpbut(ConstantTable2.ConstantHashValue(648)) = oDia.MakeFooter(StringTable.GetString(3423713), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ElseIf ocx = ConstantTable2.ConstantHashValue(3851) Then
                    grpbut(ConstantTable2.ConstantHashValue(648)) = oDia.MakeFooter(StringTable.GetString(3423698), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                End If
                ' FormatPlain 3423751 is the last control before the footer button row in every
                ' straight-line Case and is built just before SavePage. In the dispatch loops it
                ' follows a RestoreBackup call instead.
                grpbut(ConstantTable2.ConstantHashValue(121)) = oDia.FormatPlain(StringTable.GetString(3423751))
                ' SavePage and the SetMargins call after it come before the footer button row.
                ' This Case never calls RestorePage, unlike the Cases that split their footer
                ' buttons into two groups.
                oDia.SavePage()
                ' The second argument, ConstantHashValue(309), is the value every SetMargins and
                ' LayoutColumns call in the method uses right before a row of footer buttons. The
                ' first value, (271) here, varies per procedure.
                oDia.SetMargins(ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(309))
                ' The second text of these buttons reuses string ids that label the range fields
                ' above, such as 3423297 and 3423420. Renaming a field without its button leaves
                ' the two out of step.
                grpbut(ConstantTable2.ConstantHashValue(103)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423828), StringTable.GetString(3423297))
                grpbut(ConstantTable2.ConstantHashValue(95)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423811), StringTable.GetString(3423420))
                grpbut(ConstantTable2.ConstantHashValue(97)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423919), StringTable.GetString(3423898))
                ' The second text, 3423487, is the first text of the slot ConstantHashValue(18)
                ' range field that both procedures build. This button and that field stay in step
                ' only while they share that id.
                grpbut(ConstantTable2.ConstantHashValue(170)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423901), StringTable.GetString(3423487))
                ' Both branches fill slots ConstantHashValue(33) and ConstantHashValue(94), so the
                ' panel has the same number of footer buttons either way.
                If ocx = ConstantTable2.ConstantHashValue(678) Then
                    ' The second texts here are the first texts of the branch range fields above:
                    ' 3423447 and 3423528 for one procedure, 3423593 and 3423574 for the other.
                    ' Each procedure's footer buttons therefore follow its own fields, and
                    ' renaming a branch field means updating its button in the matching branch.
                    grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423877), StringTable.GetString(3423447))
                    grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423966), StringTable.GetString(3423528))
                ElseIf ocx = ConstantTable2.ConstantHashValue(3851) Then
                    grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423948), StringTable.GetString(3423593))
                    grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3424058), StringTable.GetString(3423574))
                End If
                ' This is the last control of the Case. With no Return here, control leaves
                ' through End Select and End Sub, and frm, dlg_i and grpbut reach the caller as
                ' set above.
                grpbut(ConstantTable2.ConstantHashValue(5)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3424040), StringTable.GetString(3423497))

            ' This procedure sets its own form name instead of string 3416721 used by the
            ' neighbouring Cases. It has no per-procedure branches.
            Case ConstantTable2.ConstantHashValue(678) + 1
                frm = StringTable.GetString(3424036)
                dlg_i = ConstantTable2.ConstantHashValue(303)
                ' ReDim discards the caller's array. Every index written below must be at or below
                ' dlg_i + ConstantHashValue(1) - 1.
                ReDim grpbut(dlg_i + ConstantTable2.ConstantHashValue(1) - 1)
                oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(238), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' FormatCellWithValue takes one id, ConstantHashValue(4883), where the first
                ' Case's FormatCellRange took two. As there, ResolveText on header string 3424104
                ' runs first, because arguments are evaluated before the call is made.
                grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellWithValue(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(4883), oDia.ResolveText(StringTable.GetString(3424104), ""), ConstantTable2.ConstantHashValue(191))
                grpbut(ConstantTable2.ConstantHashValue(220)) = oDia.FormatPlain(StringTable.GetString(3416931))
                ' BuildLabelSizedSimple is used only in this Case: once outside a group, in slot
                ' ConstantHashValue(648), and once as the only member of the group that follows.
                grpbut(ConstantTable2.ConstantHashValue(648)) = oDia.BuildLabelSizedSimple(StringTable.GetString(3424077), ConstantTable2.ConstantHashValue(1327))
                ' Every BeginGroup in this Case is closed by the EndGroup two lines later, before
                ' the next group opens. Groups therefore never nest here, and each one holds
                ' exactly one control.
                oDia.BeginGroup()
                grpbut(ConstantTable2.ConstantHashValue(251)) = oDia.BuildLabelSizedSimple(StringTable.GetString(3424145), ConstantTable2.ConstantHashValue(145))
                oDia.EndGroup()
                grpbut(ConstantTable2.ConstantHashValue(6)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3424212), StringTable.GetString(3424192), ConstantTable2.ConstantHashValue(728))
                oDia.BeginGroup()
                ' The fifth argument, ConstantHashValue(1361), is the only value other than (0) in
                ' that position among all the BuildFullButtonHeight calls in the method.
                grpbut(ConstantTable2.ConstantHashValue(15)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3422330), StringTable.GetString(3422326), ConstantTable2.ConstantHashValue(728), ConstantTable2.ConstantHashValue(1361), ConstantTable2.ConstantHashValue(4))
                oDia.EndGroup()
                grpbut(ConstantTable2.ConstantHashValue(23)) = oDia.FormatPlain(StringTable.GetString(3423337))
                grpbut(ConstantTable2.ConstantHashValue(45)) = oDia.FormatPlain(StringTable.GetString(3423313))
                ' The type-3 range field goes to slot ConstantHashValue(25) here, but to (15) in
                ' the first Case. Slot numbers are chosen per procedure, and nothing ties a given
                ' field to a fixed slot across Cases.
                grpbut(ConstantTable2.ConstantHashValue(25)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3423297), StringTable.GetString(3422393), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                grpbut(ConstantTable2.ConstantHashValue(24)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3423420), StringTable.GetString(3423411), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                grpbut(ConstantTable2.ConstantHashValue(340)) = oDia.FormatPlain(StringTable.GetString(3423400))
                grpbut(ConstantTable2.ConstantHashValue(8)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(3423396), StringTable.GetString(3422460), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(4118))
                ' This range field reuses the first text 3423487 and the fourth argument (4877) of
                ' the slot ConstantHashValue(18) fields in the first Case. Here it has type (92)
                ' and final id (4060) and sits in slot (7).
                grpbut(ConstantTable2.ConstantHashValue(7)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3423487), StringTable.GetString(3423463), ConstantTable2.ConstantHashValue(4877), ConstantTable2.ConstantHashValue(4060))
                grpbut(ConstantTable2.ConstantHashValue(141)) = oDia.FormatPlain(StringTable.GetString(3423451))
                ' FormatRaw is used here where the neighbouring labels use FormatPlain. Each
                ' FormatRaw call in this Case heads a pair of type-92 range fields. The two pairs
                ' share the second texts 3422571 and 3422653 and the fourth arguments (625) and
                ' (803), and differ only in first texts and final ids.
                grpbut(ConstantTable2.ConstantHashValue(967)) = oDia.FormatRaw(StringTable.GetString(3422499))
                grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3422467), StringTable.GetString(3422571), ConstantTable2.ConstantHashValue(625), ConstantTable2.ConstantHashValue(1291))
                grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3422560), StringTable.GetString(3422653), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(1292))
                grpbut(ConstantTable2.ConstantHashValue(644)) = oDia.FormatRaw(StringTable.GetString(3422710))
                grpbut(ConstantTable2.ConstantHashValue(203)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3422778), StringTable.GetString(3422571), ConstantTable2.ConstantHashValue(625), ConstantTable2.ConstantHashValue(1294))
                grpbut(ConstantTable2.ConstantHashValue(204)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3422754), StringTable.GetString(3422653), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4061))
                ' The pair (141, 206) is repeated by the SetMargins call before the footers of
                ' this Case.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(209)) = oDia.FormatPlain(StringTable.GetString(3423650))
                grpbut(ConstantTable2.ConstantHashValue(3)) = oDia.BuildLabelTextBasic(StringTable.GetString(3423631), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label points at the slot that holds the divider built two lines down. Change
                ' both indexes together.
                grpbut(ConstantTable2.ConstantHashValue(30)) = oDia.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                oDia.BeginGroup()
                grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.BuildDivider()
                oDia.EndGroup()
                ' Only three layoutB fields are set. The rest keep their defaults when
                ' LayoutWithStyle reads the value.
                layoutB.Width = ConstantTable2.ConstantHashValue(420)
                layoutB.RightMargin = ConstantTable2.ConstantHashValue(499)
                layoutB.RowHeight = ConstantTable2.ConstantHashValue(816)
                ' LayoutWithStyle gets first argument ConstantHashValue(0), as in the first and +
                ' 6 Cases. It receives grpbut with the header, the range fields and the divider
                ' already filled, while the heading and title slots are still unassigned by this
                ' Case.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(0), layoutB, grpbut, oDia)
                grpbut(ConstantTable2.ConstantHashValue(221)) = oDia.BuildLabelA()
                grpbut(ConstantTable2.ConstantHashValue(107)) = oDia.BuildLabelC()
                grpbut(ConstantTable2.ConstantHashValue(135)) = oDia.FormatDefault()
                grpbut(ConstantTable2.ConstantHashValue(27)) = oDia.BuildLabelB()
                grpbut(ConstantTable2.ConstantHashValue(524)) = oDia.TextHeadingC()
                ' This is the only title in this Case. Its footer further down uses the same
                ' string, 3422732, with (219) in place of (211).
                grpbut(ConstantTable2.ConstantHashValue(65)) = oDia.MakeTitle(StringTable.GetString(3422732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(46)) = oDia.FormatPlain(StringTable.GetString(3423793))
                grpbut(ConstantTable2.ConstantHashValue(48)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3423782), StringTable.GetString(3423772), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Twenty-eight Margin fields are set, with gaps in the numbering such as 2, 3, 11
                ' and 12. The unset ones keep their defaults and still reach LayoutWithSpacing.
                spacingB.Margin1 = ConstantTable2.ConstantHashValue(821)
                spacingB.Margin5 = ConstantTable2.ConstantHashValue(76)
                spacingB.Margin6 = ConstantTable2.ConstantHashValue(767)
                spacingB.Margin4 = ConstantTable2.ConstantHashValue(212)
                spacingB.Margin7 = ConstantTable2.ConstantHashValue(47)
                spacingB.Margin8 = ConstantTable2.ConstantHashValue(44)
                spacingB.Margin9 = ConstantTable2.ConstantHashValue(674)
                spacingB.Margin10 = ConstantTable2.ConstantHashValue(768)
                spacingB.Margin14 = ConstantTable2.ConstantHashValue(146)
                spacingB.Margin16 = ConstantTable2.ConstantHashValue(147)
                spacingB.Margin17 = ConstantTable2.ConstantHashValue(110)
                spacingB.Margin18 = ConstantTable2.ConstantHashValue(4)
                spacingB.Margin19 = ConstantTable2.ConstantHashValue(338)
                spacingB.Margin20 = ConstantTable2.ConstantHashValue(631)
                spacingB.Margin21 = ConstantTable2.ConstantHashValue(199)
                spacingB.Margin24 = ConstantTable2.ConstantHashValue(16)
                spacingB.Margin25 = ConstantTable2.ConstantHashValue(634)
                spacingB.Margin26 = ConstantTable2.ConstantHashValue(104)
                spacingB.Margin34 = ConstantTable2.ConstantHashValue(213)
                spacingB.Margin35 = ConstantTable2.ConstantHashValue(111)
                spacingB.Margin36 = ConstantTable2.ConstantHashValue(118)
                spacingB.Margin37 = ConstantTable2.ConstantHashValue(108)
                spacingB.Margin38 = ConstantTable2.ConstantHashValue(137)
                spacingB.Margin39 = ConstantTable2.ConstantHashValue(138)
                spacingB.Margin40 = ConstantTable2.ConstantHashValue(328)
                spacingB.Margin41 = ConstantTable2.ConstantHashValue(329)
                spacingB.Margin42 = ConstantTable2.ConstantHashValue(82)
                spacingB.Margin43 = ConstantTable2.ConstantHashValue(303)
                ' LayoutWithSpacing takes two texts, an id and spacingB, then grpbut and oDia,
                ' then ConstantHashValue(271) and (0). String ids 3422898 and 3422894 appear
                ' nowhere else in the method. spacingB is complete by this line, so a Margin field
                ' assigned after it would not reach the helper.
                PanelLayoutHelper.LayoutWithSpacing(StringTable.GetString(3422898), StringTable.GetString(3422894), ConstantTable2.ConstantHashValue(4884), spacingB, grpbut, oDia, ConstantTable2.ConstantHashValue(271), ConstantTable2.ConstantHashValue(0))
                ' Here SetSpacing gets (218, 85), where the first Case used (218, 218). The + 4
                ' and + 6 Cases also use (218, 85) at this point.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                grpbut(ConstantTable2.ConstantHashValue(64)) = oDia.TextHeadingE()
                oDia.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(41)) = oDia.MakeFooter(StringTable.GetString(3422732), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(121)) = oDia.FormatPlain(StringTable.GetString(3423751))
                ' This Case keeps all ten footer buttons in one group after SavePage. It has no
                ' RestorePage or LayoutColumns call, unlike the + 3, + 4 and + 6 Cases, which
                ' split the row in two.
                oDia.SavePage()
                oDia.SetMargins(ConstantTable2.ConstantHashValue(115), ConstantTable2.ConstantHashValue(309))
                ' Six of these ten buttons use as their second text the first text of a range
                ' field in this Case: 3423420, 3423487, 3422467, 3422560, 3422778 and 3422754.
                ' Renaming one of those fields leaves its button's text unchanged.
                grpbut(ConstantTable2.ConstantHashValue(101)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3422859), StringTable.GetString(3422963))
                grpbut(ConstantTable2.ConstantHashValue(258)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3422959), StringTable.GetString(3422923))
                grpbut(ConstantTable2.ConstantHashValue(32)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423038), StringTable.GetString(3422981))
                grpbut(ConstantTable2.ConstantHashValue(97)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423112), StringTable.GetString(3423420))
                grpbut(ConstantTable2.ConstantHashValue(5)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423919), StringTable.GetString(3423214))
                grpbut(ConstantTable2.ConstantHashValue(198)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423901), StringTable.GetString(3423487))
                grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421246), StringTable.GetString(3422467))
                grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421228), StringTable.GetString(3422560))
                grpbut(ConstantTable2.ConstantHashValue(248)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421210), StringTable.GetString(3422778))
                grpbut(ConstantTable2.ConstantHashValue(89)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423948), StringTable.GetString(3422754))
                ' Nothing follows End Select, so this Return ends the call just as falling out of
                ' the Select would. Any code added after End Select would be skipped for this
                ' procedure only.
                Return

            ' The branches inside this Case test ocx against ConstantHashValue(633) and
            ' ConstantHashValue(4551).
            Case ConstantTable2.ConstantHashValue(678) + 2, ConstantTable2.ConstantHashValue(4551)
                frm = StringTable.GetString(3416721)
                dlg_i = ConstantTable2.ConstantHashValue(448)
                ' ReDim discards the caller's array. All indexes used below, including the
                ' branch-only ones, must be at or below dlg_i + ConstantHashValue(1) - 1.
                ReDim grpbut(dlg_i + ConstantTable2.ConstantHashValue(1) - 1)
                oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' part1 to part3 hold the three pieces of the header text. The same variables are
                ' reloaded twice more in this Case for the list buttons, so nothing after the
                ' header join may assume they still hold these values.
                part1 = StringTable.GetString(3421192)
                part2 = StringTable.GetString(3421185)
                part3 = StringTable.GetString(3421310)
                ' String.Concat treats Nothing elements as empty, so slots left unassigned add no
                ' text. The joined order follows the index values, not the order of these lines.
                ' Each index must be below the array length ConstantHashValue(15).
                Dim headerParts2(ConstantTable2.ConstantHashValue(15) - 1) As String
                headerParts2(ConstantTable2.ConstantHashValue(0)) = part1
                headerParts2(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                headerParts2(ConstantTable2.ConstantHashValue(2)) = part2
                headerParts2(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                headerParts2(ConstantTable2.ConstantHashValue(7)) = part3
                ' Worked example with made-up values and a long enough array: if the five indexes
                ' came out as 0, 1, 2, 3 and 4 and the pieces were A, sep, B, sep and C, joined
                ' would read A sep B sep C. If ConstantHashValue(12) gave 9 instead, the second
                ' separator would move to the end, giving A sep BC sep.
                joined = String.Concat(headerParts2)
                ' Slot 1 is written only in these two branches. If ocx equals neither tested
                ' value, it stays Nothing from the ReDim.
                If ocx = ConstantTable2.ConstantHashValue(633) Then
                    ' Both procedures use the header text joined above; only the id changes,
                    ' ConstantHashValue(4885) here and (2717) below. ResolveText is evaluated
                    ' before FormatCellWithValue runs.
                    grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(4885), oDia.ResolveText(joined, ""), ConstantTable2.ConstantHashValue(37))
                ElseIf ocx = ConstantTable2.ConstantHashValue(4551) Then
                    grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellWithValue(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2717), oDia.ResolveText(joined, ""), ConstantTable2.ConstantHashValue(37))
                End If
                grpbut(ConstantTable2.ConstantHashValue(821)) = oDia.FormatPlain(StringTable.GetString(3416776))
                ' Both branches fill the same seven slots. They differ in the ids, the texts and
                ' the final argument of the button calls.
                If ocx = ConstantTable2.ConstantHashValue(633) Then
                    ' This typed button reuses text 3416890 from the first Case, but with
                    ' ConstantHashValue(2508), text 3421291 and final (191), instead of (2960),
                    ' 3416868 and (245). Between the two procedures here, only the fifth argument
                    ' differs: (4098) or (3604).
                    grpbut(ConstantTable2.ConstantHashValue(147)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3416890), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(4098), StringTable.GetString(3421291), ConstantTable2.ConstantHashValue(191))
                    grpbut(ConstantTable2.ConstantHashValue(204)) = oDia.FormatRaw(StringTable.GetString(3421277))
                    ' BuildButtonSimple appears only in this Case. Its final argument,
                    ' ConstantHashValue(268) for one procedure and (42) for the other, is repeated
                    ' by the two BuildFullButtonHeight calls after it, so the three controls of
                    ' each branch change together.
                    grpbut(ConstantTable2.ConstantHashValue(107)) = oDia.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421363), StringTable.GetString(3421316), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(3603), "", ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(268))
                    grpbut(ConstantTable2.ConstantHashValue(9)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3421413), StringTable.GetString(3421393), ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(268))
                    grpbut(ConstantTable2.ConstantHashValue(112)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421503), StringTable.GetString(3421475), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(268))
                    grpbut(ConstantTable2.ConstantHashValue(644)) = oDia.FormatPlain(StringTable.GetString(3416931))
                    ' Slot ConstantHashValue(6) gets second text 3417084 here as well. The first
                    ' text differs per procedure: 3421440 or 3421604.
                    grpbut(ConstantTable2.ConstantHashValue(6)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3421440), StringTable.GetString(3417084), ConstantTable2.ConstantHashValue(158))
                ElseIf ocx = ConstantTable2.ConstantHashValue(4551) Then
                    grpbut(ConstantTable2.ConstantHashValue(147)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3416890), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2508), ConstantTable2.ConstantHashValue(3604), StringTable.GetString(3421291), ConstantTable2.ConstantHashValue(191))
                    grpbut(ConstantTable2.ConstantHashValue(204)) = oDia.FormatRaw(StringTable.GetString(3421277))
                    grpbut(ConstantTable2.ConstantHashValue(107)) = oDia.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421531), StringTable.GetString(3421316), ConstantTable2.ConstantHashValue(1863), ConstantTable2.ConstantHashValue(4105), "", ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(42))
                    grpbut(ConstantTable2.ConstantHashValue(9)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3421413), StringTable.GetString(3421393), ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(42))
                    grpbut(ConstantTable2.ConstantHashValue(112)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421503), StringTable.GetString(3421475), ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(42))
                    grpbut(ConstantTable2.ConstantHashValue(644)) = oDia.FormatPlain(StringTable.GetString(3416931))
                    grpbut(ConstantTable2.ConstantHashValue(6)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3421604), StringTable.GetString(3417084), ConstantTable2.ConstantHashValue(158))
                End If
                grpbut(ConstantTable2.ConstantHashValue(113)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3421584), StringTable.GetString(3421695), ConstantTable2.ConstantHashValue(218))
                grpbut(ConstantTable2.ConstantHashValue(23)) = oDia.FormatPlain(StringTable.GetString(3423337))
                grpbut(ConstantTable2.ConstantHashValue(967)) = oDia.FormatPlain(StringTable.GetString(3423313))
                ' The type-3 and type-4 range fields are built with the same arguments as in the
                ' first Case. They are stored in slots ConstantHashValue(25) and (24), the slots
                ' the + 1 Case also uses for them.
                grpbut(ConstantTable2.ConstantHashValue(25)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3423297), StringTable.GetString(3423416), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                grpbut(ConstantTable2.ConstantHashValue(24)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3423420), StringTable.GetString(3423411), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                grpbut(ConstantTable2.ConstantHashValue(1194)) = oDia.FormatPlain(StringTable.GetString(3423400))
                ' part1 to part4 and joined are overwritten here. The header text was already
                ' passed to ResolveText above, and strings do not change in place, so that text is
                ' unaffected.
                part1 = StringTable.GetString(3421674)
                part2 = StringTable.GetString(3421649)
                part3 = StringTable.GetString(3421633)
                part4 = StringTable.GetString(3421748)
                ' Four parts are joined with the separator string 3421289 between them. Slots of
                ' the array left unassigned add nothing to the result.
                Dim shortParts2(ConstantTable2.ConstantHashValue(6) - 1) As String
                shortParts2(ConstantTable2.ConstantHashValue(0)) = part1
                shortParts2(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                shortParts2(ConstantTable2.ConstantHashValue(2)) = part2
                shortParts2(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                shortParts2(ConstantTable2.ConstantHashValue(7)) = part3
                shortParts2(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                shortParts2(ConstantTable2.ConstantHashValue(8)) = part4
                ' Seven pieces go into an array of ConstantHashValue(6) elements; any elements
                ' beyond those written stay Nothing and add nothing. With made-up indexes 0 to 6
                ' in the order written, the text reads part1, separator, part2, separator, part3,
                ' separator, part4. The real order follows the numbers ConstantHashValue returns.
                joined = String.Concat(shortParts2)
                ' The button text is string 3421703 followed directly by the joined parts.
                grpbut(ConstantTable2.ConstantHashValue(518)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3421707), StringTable.GetString(3421703) & joined, ConstantTable2.ConstantHashValue(264))
                ' These three type-30 range fields share second text 3421775 and fourth argument
                ' ConstantHashValue(330), and differ in first text and final id: (641), (670) and
                ' (671). The + 3 Case and both dispatch loops build the same three fields with
                ' type (458).
                grpbut(ConstantTable2.ConstantHashValue(8)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(30), _RangeType), StringTable.GetString(3421802), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                grpbut(ConstantTable2.ConstantHashValue(13)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(30), _RangeType), StringTable.GetString(3421763), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                grpbut(ConstantTable2.ConstantHashValue(14)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(30), _RangeType), StringTable.GetString(3421767), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' This type-644 field, and the type-648 field two lines down, are repeated after
                ' the long join with final ids (651) and (652) instead of (646) and (650). Each
                ' list block therefore has its own pair.
                grpbut(ConstantTable2.ConstantHashValue(7)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3421870), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                grpbut(ConstantTable2.ConstantHashValue(519)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(3421922), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                grpbut(ConstantTable2.ConstantHashValue(71)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3421897), StringTable.GetString(3422013), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' These values replace the four short-list parts, which were already used for the
                ' button above.
                part1 = StringTable.GetString(3421994)
                part2 = StringTable.GetString(3421982)
                part3 = StringTable.GetString(3421958)
                part4 = StringTable.GetString(3422126)
                part5 = StringTable.GetString(3422109)
                ' Five parts with four separators. The array length ConstantHashValue(25) must
                ' exceed every index used.
                Dim longParts2(ConstantTable2.ConstantHashValue(25) - 1) As String
                longParts2(ConstantTable2.ConstantHashValue(0)) = part1
                longParts2(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                longParts2(ConstantTable2.ConstantHashValue(2)) = part2
                longParts2(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                longParts2(ConstantTable2.ConstantHashValue(7)) = part3
                longParts2(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                longParts2(ConstantTable2.ConstantHashValue(8)) = part4
                longParts2(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3421289)
                longParts2(ConstantTable2.ConstantHashValue(24)) = part5
                ' Worked example with made-up indexes 0 to 8 in the order written: joined reads
                ' part1, separator, part2, separator, part3, separator, part4, separator, part5.
                ' The real order follows the numbers ConstantHashValue returns. Any of the
                ' ConstantHashValue(25) elements not written stay Nothing and add nothing.
                joined = String.Concat(longParts2)
                ' This is the same prefix as the short-list button, but followed by the five-part
                ' text.
                grpbut(ConstantTable2.ConstantHashValue(152)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3422094), StringTable.GetString(3421703) & joined, ConstantTable2.ConstantHashValue(264))
                ' This block mirrors the short-list block above. It uses type
                ' ConstantHashValue(458) instead of (30), but the same texts 3421763 and 3421767
                ' and the same final ids (670) and (671).
                grpbut(ConstantTable2.ConstantHashValue(398)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421763), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                grpbut(ConstantTable2.ConstantHashValue(520)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421767), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                grpbut(ConstantTable2.ConstantHashValue(521)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3421870), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                grpbut(ConstantTable2.ConstantHashValue(522)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3421897), StringTable.GetString(3422013), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' Slot ConstantHashValue(18) is built with the same per-procedure pairs as in the
                ' first Case, (90, 4380) and (91, 4377), now keyed on ConstantHashValue(633) and
                ' (4551).
                If ocx = ConstantTable2.ConstantHashValue(633) Then
                    grpbut(ConstantTable2.ConstantHashValue(18)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(90), _RangeType), StringTable.GetString(3423487), StringTable.GetString(3423463), ConstantTable2.ConstantHashValue(4877), ConstantTable2.ConstantHashValue(4380))
                ElseIf ocx = ConstantTable2.ConstantHashValue(4551) Then
                    grpbut(ConstantTable2.ConstantHashValue(18)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(91), _RangeType), StringTable.GetString(3423487), StringTable.GetString(3423463), ConstantTable2.ConstantHashValue(4877), ConstantTable2.ConstantHashValue(4377))
                End If
                grpbut(ConstantTable2.ConstantHashValue(252)) = oDia.FormatPlain(StringTable.GetString(3423451))
                ' Each branch opens and closes its own group, so exactly one group is built when
                ' ocx matches one tested value, and none is built when it matches neither. The
                ' grouped button's second text repeats the first text of the range field just
                ' above it (3420282 or 3420410), which ties the two together.
                If ocx = ConstantTable2.ConstantHashValue(633) Then
                    grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3420188), StringTable.GetString(3423540), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4886))
                    grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3420282), StringTable.GetString(3420232), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(4340))
                    oDia.BeginGroup()
                    grpbut(ConstantTable2.ConstantHashValue(654)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3420229), StringTable.GetString(3420282), ConstantTable2.ConstantHashValue(173))
                    oDia.EndGroup()
                ElseIf ocx = ConstantTable2.ConstantHashValue(4551) Then
                    grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3420323), StringTable.GetString(3423540), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(4106))
                    grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3420410), StringTable.GetString(3420232), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(4107))
                    oDia.BeginGroup()
                    grpbut(ConstantTable2.ConstantHashValue(654)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3420540), StringTable.GetString(3420410), ConstantTable2.ConstantHashValue(173))
                    oDia.EndGroup()
                End If
                grpbut(ConstantTable2.ConstantHashValue(19)) = oDia.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                ' (245, 206) is used here and again before the footers. This Case has no
                ' SetMargins call ahead of its footers.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(164)) = oDia.FormatPlain(StringTable.GetString(3423650))
                grpbut(ConstantTable2.ConstantHashValue(3)) = oDia.BuildLabelTextBasic(StringTable.GetString(3423631), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Here the label index and the divider slot are both ConstantHashValue(19). Change
                ' them together.
                grpbut(ConstantTable2.ConstantHashValue(30)) = oDia.BuildLabelForIndex(ConstantTable2.ConstantHashValue(19))
                oDia.BeginGroup()
                grpbut(ConstantTable2.ConstantHashValue(19)) = oDia.BuildDivider()
                oDia.EndGroup()
                ' LayoutDefault takes no metrics value, only ConstantHashValue(1), grpbut and
                ' oDia; the + 3 Case makes the same call. It receives grpbut with the divider slot
                ' filled and with the heading and title slots not yet assigned by this Case.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), grpbut, oDia)
                grpbut(ConstantTable2.ConstantHashValue(10)) = oDia.BuildLabelA()
                grpbut(ConstantTable2.ConstantHashValue(98)) = oDia.BuildLabelC()
                grpbut(ConstantTable2.ConstantHashValue(471)) = oDia.FormatDefault()
                grpbut(ConstantTable2.ConstantHashValue(27)) = oDia.BuildLabelB()
                grpbut(ConstantTable2.ConstantHashValue(45)) = oDia.TextHeadingC()
                ' Each title here has a footer with the same string id below. Keep each pair
                ' together when adding or removing fields.
                grpbut(ConstantTable2.ConstantHashValue(65)) = oDia.MakeTitle(StringTable.GetString(3423297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(180)) = oDia.MakeTitle(StringTable.GetString(3423420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(472)) = oDia.MakeTitle(StringTable.GetString(3421870), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(72)) = oDia.MakeTitle(StringTable.GetString(3421897), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(120)) = oDia.MakeTitle(StringTable.GetString(3423487), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The branch titles use string ids 3420579 and 3420552, while the branch footers
                ' further down use 3420625 and 3420608. The five shared titles and footers, by
                ' contrast, repeat the same ids.
                If ocx = ConstantTable2.ConstantHashValue(633) Then
                    grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.MakeTitle(StringTable.GetString(3420579), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ElseIf ocx = ConstantTable2.ConstantHashValue(4551) Then
                    grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.MakeTitle(StringTable.GetString(3420552), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                End If
                grpbut(ConstantTable2.ConstantHashValue(340)) = oDia.FormatPlain(StringTable.GetString(3423793))
                grpbut(ConstantTable2.ConstantHashValue(48)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3423782), StringTable.GetString(3423772), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Only the listed styleC fields are set. The others keep their defaults for
                ' LayoutGridC.
                styleC.Offset3 = ConstantTable2.ConstantHashValue(146)
                styleC.Tint2 = ConstantTable2.ConstantHashValue(248)
                styleC.Tint3 = ConstantTable2.ConstantHashValue(251)
                styleC.Tint4 = ConstantTable2.ConstantHashValue(214)
                styleC.Tint5 = ConstantTable2.ConstantHashValue(279)
                styleC.Padding2 = ConstantTable2.ConstantHashValue(356)
                styleC.Padding3 = ConstantTable2.ConstantHashValue(198)
                styleC.Padding4 = ConstantTable2.ConstantHashValue(199)
                ' The two procedures share styleC and the last two arguments, and differ only in
                ' the first.
                If ocx = ConstantTable2.ConstantHashValue(633) Then
                    ' LayoutGridC gets a per-procedure id, ConstantHashValue(3286) or (4887),
                    ' together with styleC, whose eight fields are all assigned above. The last
                    ' two arguments (85, 1) are also used by the + 3 Case and by both loop calls.
                    PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(3286), styleC, grpbut, oDia, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ElseIf ocx = ConstantTable2.ConstantHashValue(4551) Then
                    PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(4887), styleC, grpbut, oDia, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                End If
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(64)) = oDia.TextHeadingE()
                ' The five shared footers reuse, in order, the ids of the five shared titles:
                ' 3423297, 3423420, 3421870, 3421897 and 3423487. Each has (219) where its title
                ' had (211).
                grpbut(ConstantTable2.ConstantHashValue(41)) = oDia.MakeFooter(StringTable.GetString(3423297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(42)) = oDia.MakeFooter(StringTable.GetString(3423420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(474)) = oDia.MakeFooter(StringTable.GetString(3421870), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(657)) = oDia.MakeFooter(StringTable.GetString(3421897), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(43)) = oDia.MakeFooter(StringTable.GetString(3423487), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                If ocx = ConstantTable2.ConstantHashValue(633) Then
                    grpbut(ConstantTable2.ConstantHashValue(301)) = oDia.MakeFooter(StringTable.GetString(3420625), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ElseIf ocx = ConstantTable2.ConstantHashValue(4551) Then
                    grpbut(ConstantTable2.ConstantHashValue(301)) = oDia.MakeFooter(StringTable.GetString(3420608), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                End If
                grpbut(ConstantTable2.ConstantHashValue(121)) = oDia.FormatPlain(StringTable.GetString(3423751))
                oDia.SavePage()
                ' SavePage comes before the margin change and the footer button row. This Case
                ' never calls RestorePage.
                oDia.SetMargins(ConstantTable2.ConstantHashValue(245), ConstantTable2.ConstantHashValue(309))
                ' Seven of these eight shared footer buttons repeat a field text as their second
                ' text. 3423297 and 3423420 come from the type-3 and type-4 fields, 3421763,
                ' 3421767, 3421870 and 3421897 from list fields, and 3423487 from the slot
                ' ConstantHashValue(18) field.
                grpbut(ConstantTable2.ConstantHashValue(170)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423828), StringTable.GetString(3423297))
                grpbut(ConstantTable2.ConstantHashValue(95)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423811), StringTable.GetString(3423420))
                grpbut(ConstantTable2.ConstantHashValue(194)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3420707), StringTable.GetString(3423898))
                grpbut(ConstantTable2.ConstantHashValue(5)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3420703), StringTable.GetString(3421763))
                grpbut(ConstantTable2.ConstantHashValue(97)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3420683), StringTable.GetString(3421767))
                grpbut(ConstantTable2.ConstantHashValue(563)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3420679), StringTable.GetString(3421870))
                grpbut(ConstantTable2.ConstantHashValue(658)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3420787), StringTable.GetString(3421897))
                grpbut(ConstantTable2.ConstantHashValue(103)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423901), StringTable.GetString(3423487))
                ' The branch buttons use as their second texts the first texts of the branch range
                ' fields above: 3420188 and 3420282 for one procedure, and 3420323 and 3420410 for
                ' the other.
                If ocx = ConstantTable2.ConstantHashValue(633) Then
                    grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423877), StringTable.GetString(3420188))
                    grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423966), StringTable.GetString(3420282))
                ElseIf ocx = ConstantTable2.ConstantHashValue(4551) Then
                    grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423948), StringTable.GetString(3420323))
                    grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3424058), StringTable.GetString(3420410))
                End If

            Case ConstantTable2.ConstantHashValue(678) + 3
                frm = StringTable.GetString(3416721)
                dlg_i = ConstantTable2.ConstantHashValue(739)
                ' ReDim discards the caller's array. Slot ConstantHashValue(739), filled further
                ' down, equals dlg_i and is only present when ConstantHashValue(1) is at least 1.
                ReDim grpbut(dlg_i + ConstantTable2.ConstantHashValue(1) - 1)
                oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(169), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                part1 = StringTable.GetString(3420753)
                part2 = StringTable.GetString(3420746)
                part3 = StringTable.GetString(3420881)
                ' The joined order follows the index values. Unassigned slots are Nothing and add
                ' no text to the result.
                Dim headerParts(ConstantTable2.ConstantHashValue(15) - 1) As String
                headerParts(ConstantTable2.ConstantHashValue(0)) = part1
                headerParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                headerParts(ConstantTable2.ConstantHashValue(2)) = part2
                headerParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                headerParts(ConstantTable2.ConstantHashValue(7)) = part3
                ' This is the same five-slot pattern as the + 2 Case's header, filled with this
                ' procedure's three parts. The result feeds ResolveText on the next line before
                ' anything else changes joined.
                joined = String.Concat(headerParts)
                grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4888), oDia.ResolveText(joined, ""), ConstantTable2.ConstantHashValue(116))
                grpbut(ConstantTable2.ConstantHashValue(114)) = oDia.FormatPlain(StringTable.GetString(3416931))
                ' This is the only button in the method cast from ConstantHashValue(213); the
                ' others use (1), (7) or (12). As with every enum cast here, CType does not reject
                ' a value outside the defined members.
                grpbut(ConstantTable2.ConstantHashValue(25)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3410270), StringTable.GetString(3410329), ConstantTable2.ConstantHashValue(137))
                grpbut(ConstantTable2.ConstantHashValue(113)) = oDia.FormatPlain(StringTable.GetString(3423337))
                grpbut(ConstantTable2.ConstantHashValue(112)) = oDia.FormatPlain(StringTable.GetString(3423313))
                grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3423297), StringTable.GetString(3422393), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3423420), StringTable.GetString(3423411), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(4889))
                grpbut(ConstantTable2.ConstantHashValue(10)) = oDia.FormatPlain(StringTable.GetString(3423400))
                ' These values overwrite the header parts, which were already consumed by
                ' ResolveText above.
                part1 = StringTable.GetString(3410391)
                part2 = StringTable.GetString(3410480)
                part3 = StringTable.GetString(3410542)
                part4 = StringTable.GetString(3410621)
                ' Seven slots are written into an array of ConstantHashValue(6) elements. The
                ' seven indexes must be distinct as well as in range. If two of them coincided,
                ' the later write would replace the earlier piece, and the button text would lose
                ' a part without any error.
                Dim shortParts(ConstantTable2.ConstantHashValue(6) - 1) As String
                shortParts(ConstantTable2.ConstantHashValue(0)) = part1
                shortParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                shortParts(ConstantTable2.ConstantHashValue(2)) = part2
                shortParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                shortParts(ConstantTable2.ConstantHashValue(7)) = part3
                shortParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                shortParts(ConstantTable2.ConstantHashValue(8)) = part4
                joined = String.Concat(shortParts)
                ' The short-list button uses the same slot (518), texts and final argument (264)
                ' as in the + 2 Case; only the joined parts differ.
                grpbut(ConstantTable2.ConstantHashValue(518)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3421707), StringTable.GetString(3421703) & joined, ConstantTable2.ConstantHashValue(264))
                ' The first list field sits in slot ConstantHashValue(810) here, where the + 2
                ' Case used (8). In this Case, slot (8) holds the type-203 range field built
                ' later.
                grpbut(ConstantTable2.ConstantHashValue(810)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421802), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                grpbut(ConstantTable2.ConstantHashValue(13)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421763), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                grpbut(ConstantTable2.ConstantHashValue(14)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421767), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                ' Type-644 fields in this Case use first text 3410802, not the 3421870 of the + 2
                ' Case. The footer button in slot ConstantHashValue(563) reuses 3410802 as its
                ' second text.
                grpbut(ConstantTable2.ConstantHashValue(17)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3410802), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                grpbut(ConstantTable2.ConstantHashValue(519)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(3421922), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                grpbut(ConstantTable2.ConstantHashValue(71)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3421897), StringTable.GetString(3422013), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                ' part1 to part5 are loaded again for the five-part text. The short-list button
                ' above already holds its own string.
                part1 = StringTable.GetString(3421994)
                part2 = StringTable.GetString(3421982)
                part3 = StringTable.GetString(3421958)
                part4 = StringTable.GetString(3422126)
                part5 = StringTable.GetString(3422109)
                ' longParts is a new array of ConstantHashValue(25) elements, so nothing from
                ' shortParts carries into it. Only the part variables are shared, and all five
                ' were reloaded just above.
                Dim longParts(ConstantTable2.ConstantHashValue(25) - 1) As String
                longParts(ConstantTable2.ConstantHashValue(0)) = part1
                longParts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                longParts(ConstantTable2.ConstantHashValue(2)) = part2
                longParts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                longParts(ConstantTable2.ConstantHashValue(7)) = part3
                longParts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                longParts(ConstantTable2.ConstantHashValue(8)) = part4
                longParts(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3421289)
                longParts(ConstantTable2.ConstantHashValue(24)) = part5
                joined = String.Concat(longParts)
                ' The long-list button uses the same slot (152), texts and final argument (264) as
                ' the long-list button of the + 2 Case.
                grpbut(ConstantTable2.ConstantHashValue(152)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3422094), StringTable.GetString(3421703) & joined, ConstantTable2.ConstantHashValue(264))
                grpbut(ConstantTable2.ConstantHashValue(398)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421763), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                grpbut(ConstantTable2.ConstantHashValue(520)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421767), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                grpbut(ConstantTable2.ConstantHashValue(521)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3410802), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                grpbut(ConstantTable2.ConstantHashValue(522)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3421897), StringTable.GetString(3422013), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                ' FormatPlain 3423451 is followed here by a BuildFullButtonBasic in slot
                ' ConstantHashValue(15). That is the only call of that builder outside a footer
                ' button row.
                grpbut(ConstantTable2.ConstantHashValue(32)) = oDia.FormatPlain(StringTable.GetString(3423451))
                grpbut(ConstantTable2.ConstantHashValue(15)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3409023), StringTable.GetString(3408997))
                grpbut(ConstantTable2.ConstantHashValue(8)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(3409393), StringTable.GetString(3409353), ConstantTable2.ConstantHashValue(2611), ConstantTable2.ConstantHashValue(4890))
                ' The pair here is (137, 206). This Case sets no margins before its footers, so
                ' the pair is not repeated later.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(19)) = oDia.FormatPlain(StringTable.GetString(3423650))
                grpbut(ConstantTable2.ConstantHashValue(3)) = oDia.BuildLabelTextBasic(StringTable.GetString(3423631), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The index given to BuildLabelForIndex is the divider slot two lines down.
                grpbut(ConstantTable2.ConstantHashValue(30)) = oDia.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                oDia.BeginGroup()
                grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.BuildDivider()
                oDia.EndGroup()
                ' This is the same LayoutDefault call as in the + 2 Case, made at the same point,
                ' right after the divider group is closed.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), grpbut, oDia)
                grpbut(ConstantTable2.ConstantHashValue(4)) = oDia.BuildLabelA()
                grpbut(ConstantTable2.ConstantHashValue(98)) = oDia.BuildLabelC()
                grpbut(ConstantTable2.ConstantHashValue(471)) = oDia.FormatDefault()
                grpbut(ConstantTable2.ConstantHashValue(27)) = oDia.BuildLabelB()
                ' TextHeadingC goes to slot ConstantHashValue(23) here. The first two Cases use
                ' (524) and the + 2 Case uses (45), so this heading has no fixed slot across
                ' procedures.
                grpbut(ConstantTable2.ConstantHashValue(23)) = oDia.TextHeadingC()
                grpbut(ConstantTable2.ConstantHashValue(65)) = oDia.MakeTitle(StringTable.GetString(3423297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(180)) = oDia.MakeTitle(StringTable.GetString(3423420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(120)) = oDia.MakeTitle(StringTable.GetString(3409466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This title passes ConstantHashValue(0) as its second argument, where every other
                ' MakeTitle call in the method passes (15).
                grpbut(ConstantTable2.ConstantHashValue(108)) = oDia.MakeTitle(StringTable.GetString(3409456), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' This slot index equals dlg_i, the highest slot guaranteed by the sizing above.
                grpbut(ConstantTable2.ConstantHashValue(739)) = oDia.MakeTitle(StringTable.GetString(3409461), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(472)) = oDia.MakeTitle(StringTable.GetString(3409442), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(72)) = oDia.MakeTitle(StringTable.GetString(3409428), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(448)) = oDia.MakeTitle(StringTable.GetString(3409413), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(21)) = oDia.FormatPlain(StringTable.GetString(3423793))
                grpbut(ConstantTable2.ConstantHashValue(48)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3423782), StringTable.GetString(3423772), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Only Offset2 and Offset3 are set. Every other styleD field reaches LayoutGridC
                ' at its default.
                styleD.Offset2 = ConstantTable2.ConstantHashValue(146)
                styleD.Offset3 = ConstantTable2.ConstantHashValue(248)
                ' styleD reaches LayoutGridC with only Offset2 and Offset3 assigned. The id is
                ' ConstantHashValue(4891), and the last two arguments match those of the + 2 Case.
                PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(4891), styleD, grpbut, oDia, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                ' The pair is (14, 206). Like the + 2 Case, this Case goes straight from
                ' TextHeadingE to the footers without a SetMargins call.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(64)) = oDia.TextHeadingE()
                grpbut(ConstantTable2.ConstantHashValue(41)) = oDia.MakeFooter(StringTable.GetString(3423297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(42)) = oDia.MakeFooter(StringTable.GetString(3423420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(528)) = oDia.MakeFooter(StringTable.GetString(3409466), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(773)) = oDia.MakeFooter(StringTable.GetString(3409456), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(474)) = oDia.MakeFooter(StringTable.GetString(3409442), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(657)) = oDia.MakeFooter(StringTable.GetString(3409475), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(121)) = oDia.FormatPlain(StringTable.GetString(3423751))
                ' Four footer buttons are built after SavePage. RestorePage and LayoutColumns then
                ' start a second group of four. Keep each button on its side of RestorePage to
                ' keep it in the same group.
                oDia.SavePage()
                ' The margin pair (147, 309) comes before the first group of four buttons. The
                ' second group is positioned by the LayoutColumns call after RestorePage, whose
                ' last value is the same (309).
                oDia.SetMargins(ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3409588), StringTable.GetString(3409569))
                grpbut(ConstantTable2.ConstantHashValue(194)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3420707), StringTable.GetString(3423898))
                grpbut(ConstantTable2.ConstantHashValue(110)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3409661), StringTable.GetString(3421763))
                grpbut(ConstantTable2.ConstantHashValue(213)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3409642), StringTable.GetString(3421767))
                oDia.RestorePage()
                ' LayoutColumns comes right after RestorePage in every Case that splits its footer
                ' buttons. Its last value, (309), matches that of the SetMargins call for the
                ' first group.
                oDia.LayoutColumns(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                grpbut(ConstantTable2.ConstantHashValue(563)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3420679), StringTable.GetString(3410802))
                grpbut(ConstantTable2.ConstantHashValue(658)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3420787), StringTable.GetString(3409695))
                grpbut(ConstantTable2.ConstantHashValue(258)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423112), StringTable.GetString(3423420))
                ' This is the last control of this Case. Its second text, 3423297, is the first
                ' text of the type-3 range field, as in the footer rows of the other Cases.
                grpbut(ConstantTable2.ConstantHashValue(103)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423828), StringTable.GetString(3423297))

            Case ConstantTable2.ConstantHashValue(678) + 4
                frm = StringTable.GetString(3416721)
                ' ConstantHashValue(98) is both the slot count and a slot index used below. Worked
                ' example with made-up values: if it gave 40 and ConstantHashValue(1) gave 0, the
                ' ReDim bound would be 39, and writing slot 40 would raise
                ' IndexOutOfRangeException.
                dlg_i = ConstantTable2.ConstantHashValue(98)
                ' ReDim discards the caller's array. Slot ConstantHashValue(98), filled below,
                ' equals dlg_i.
                ReDim grpbut(dlg_i + ConstantTable2.ConstantHashValue(1) - 1)
                oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(316), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The header cell uses a single string, 3409772, with no join. ResolveText is
                ' still evaluated before FormatCellWithValue.
                grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4892), oDia.ResolveText(StringTable.GetString(3409772), ""), ConstantTable2.ConstantHashValue(85))
                grpbut(ConstantTable2.ConstantHashValue(9)) = oDia.FormatPlain(StringTable.GetString(3423337))
                grpbut(ConstantTable2.ConstantHashValue(112)) = oDia.FormatPlain(StringTable.GetString(3423313))
                grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3423297), StringTable.GetString(3422393), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' CInt on text converts it through Double and rounds half to even, so "2.5"
                ' becomes 2 and "3.5" becomes 4. Text that is not a number raises
                ' InvalidCastException, and a value outside the Integer range raises
                ' OverflowException.
                grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildTypedButtonRange(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3423420), CInt(StringTable.GetString(3409755)), ConstantTable2.ConstantHashValue(4893), ConstantTable2.ConstantHashValue(262), "", ConstantTable2.ConstantHashValue(89))
                ' If the CInt conversion on the line above throws, execution never reaches this
                ' line. The exception leaves BuildLayout with frm, dlg_i and the new grpbut
                ' already in place, and every slot written after that line unset.
                grpbut(ConstantTable2.ConstantHashValue(10)) = oDia.FormatPlain(StringTable.GetString(3423400))
                grpbut(ConstantTable2.ConstantHashValue(8)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3409853), StringTable.GetString(3409796), ConstantTable2.ConstantHashValue(89))
                grpbut(ConstantTable2.ConstantHashValue(7)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3409898), StringTable.GetString(3407918), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(1285))
                grpbut(ConstantTable2.ConstantHashValue(32)) = oDia.FormatPlain(StringTable.GetString(3423451))
                ' A tool button of type ConstantHashValue(8) goes into slot (113) here. The first
                ' and + 2 Cases use type (12) in slot (19).
                grpbut(ConstantTable2.ConstantHashValue(113)) = oDia.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                ' These type-158 and type-19 range fields share second text 3408049 and fourth
                ' argument ConstantHashValue(1016). They differ in first text and in final id,
                ' (1183) and (2020).
                grpbut(ConstantTable2.ConstantHashValue(15)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3407903), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(1183))
                grpbut(ConstantTable2.ConstantHashValue(6)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3408007), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(2020))
                ' The pair (98, 206) is passed again to SetMargins before the footers, as it is in
                ' the + 6 Case.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(19)) = oDia.FormatPlain(StringTable.GetString(3423650))
                grpbut(ConstantTable2.ConstantHashValue(3)) = oDia.BuildLabelTextBasic(StringTable.GetString(3423631), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label refers to the divider slot set two lines down.
                grpbut(ConstantTable2.ConstantHashValue(30)) = oDia.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                oDia.BeginGroup()
                grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.BuildDivider()
                oDia.EndGroup()
                ' Only three layoutE fields are set. The others keep their defaults.
                layoutE.Width = ConstantTable2.ConstantHashValue(203)
                layoutE.RightMargin = ConstantTable2.ConstantHashValue(204)
                layoutE.RowHeight = ConstantTable2.ConstantHashValue(821)
                ' Unlike the other straight-line calls, this LayoutWithStyle receives
                ' ConstantHashValue(7) as its first argument, even though layoutE carries the same
                ' three field values as layoutA and layoutG.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(7), layoutE, grpbut, oDia)
                grpbut(ConstantTable2.ConstantHashValue(4)) = oDia.BuildLabelA()
                ' This slot index equals dlg_i.
                grpbut(ConstantTable2.ConstantHashValue(98)) = oDia.BuildLabelC()
                grpbut(ConstantTable2.ConstantHashValue(166)) = oDia.FormatDefault()
                grpbut(ConstantTable2.ConstantHashValue(27)) = oDia.BuildLabelB()
                grpbut(ConstantTable2.ConstantHashValue(23)) = oDia.TextHeadingC()
                grpbut(ConstantTable2.ConstantHashValue(65)) = oDia.MakeTitle(StringTable.GetString(3408181), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(120)) = oDia.MakeTitle(StringTable.GetString(3408164), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(21)) = oDia.FormatPlain(StringTable.GetString(3423793))
                grpbut(ConstantTable2.ConstantHashValue(48)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3423782), StringTable.GetString(3423772), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' styleE sets eight fields, including Tint6 and Shade1, which no other style value
                ' in the method assigns. Its first six fields carry the same values that are later
                ' given to styleG.
                styleE.Offset2 = ConstantTable2.ConstantHashValue(147)
                styleE.Offset3 = ConstantTable2.ConstantHashValue(110)
                styleE.Tint2 = ConstantTable2.ConstantHashValue(213)
                styleE.Tint3 = ConstantTable2.ConstantHashValue(111)
                styleE.Tint4 = ConstantTable2.ConstantHashValue(118)
                styleE.Tint5 = ConstantTable2.ConstantHashValue(108)
                styleE.Tint6 = ConstantTable2.ConstantHashValue(199)
                styleE.Shade1 = ConstantTable2.ConstantHashValue(221)
                ' The last argument is ConstantHashValue(7) here instead of the (1) used by the
                ' other LayoutGridC calls, and the id is (4894).
                PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(4894), styleE, grpbut, oDia, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(7))
                ' The pair (218, 85) is the same as in the + 1 and + 6 Cases. SetMargins then
                ' repeats the (98, 206) of the spacing call that came before the divider block.
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                grpbut(ConstantTable2.ConstantHashValue(64)) = oDia.TextHeadingE()
                oDia.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(41)) = oDia.MakeFooter(StringTable.GetString(3408181), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(121)) = oDia.FormatPlain(StringTable.GetString(3423751))
                ' Four buttons are built after SavePage. RestorePage and LayoutColumns then begin
                ' a second group of three.
                oDia.SavePage()
                ' The first group holds four buttons. The last two reuse texts 3423420 and
                ' 3423297, the first texts of the typed button in slot ConstantHashValue(12) and
                ' of the type-3 range field.
                oDia.SetMargins(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(309))
                grpbut(ConstantTable2.ConstantHashValue(249)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3408316), StringTable.GetString(3408303))
                grpbut(ConstantTable2.ConstantHashValue(97)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3408354), StringTable.GetString(3408480))
                grpbut(ConstantTable2.ConstantHashValue(95)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423112), StringTable.GetString(3423420))
                grpbut(ConstantTable2.ConstantHashValue(170)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423828), StringTable.GetString(3423297))
                oDia.RestorePage()
                ' LayoutColumns (71, 141, 309) places the second group, made of three buttons.
                oDia.LayoutColumns(ConstantTable2.ConstantHashValue(71), ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(309))
                grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3408456), StringTable.GetString(3408454))
                grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3408571), StringTable.GetString(3408552))
                ' This is the last control of this Case. Nothing follows End Select, so
                ' BuildLayout returns after this line for this procedure.
                grpbut(ConstantTable2.ConstantHashValue(5)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3408634), StringTable.GetString(3408630))

            Case ConstantTable2.ConstantHashValue(678) + 5
                ' frm is set once, outside the loop, so a Case Else restart leaves it unchanged.
                ' dlg_i and grpbut, by contrast, are assigned inside the sizing step and are
                ' replaced again if that step reruns.
                frm = StringTable.GetString(3416721)
                ' The steps for this procedure do not run in the order they are written. stepKey
                ' starts from SampleSizeCalculator2.SelectConstant(84), and each pass of the loop
                ' XORs it with ConstantHashValue(52) and runs the Case whose label matches the
                ' result. A literal that a step assigns to stepKey is therefore the next label XOR
                ' ConstantHashValue(52), not the label itself. To move or insert a step, change
                ' the literal in the step that comes before it. The text order of the Cases says
                ' nothing about the run order.
                Dim stepKey As Integer = SampleSizeCalculator2.SelectConstant(84)
                ' The loop has no exit condition of its own. It ends only through the Return in
                ' the step that builds the last two footer buttons. A key that matches no step
                ' falls to Case Else, which reloads the starting key, so the whole sequence runs
                ' again from its first step. Every literal must therefore lead to a listed step,
                ' or the chain never reaches the Return.
                Do
                    ' XOR is its own inverse. Applying ConstantHashValue(52) once per pass turns
                    ' each stored literal back into a label, and applying it to the starting key
                    ' gives the first label.
                    stepKey = stepKey Xor ConstantTable2.ConstantHashValue(52)
                    ' Each of the 25 labels from -174 to -150 appears once, so at most one step
                    ' runs per pass. XOR on Integer values cannot overflow. Worked example with a
                    ' made-up mask of 3: a stored 5 becomes 5 Xor 3 = 6 for dispatch, and 6 Xor 3
                    ' gives 5 back.
                    Select Case stepKey
                        ' This step builds the four long-list range fields and the FormatPlain
                        ' 3423451 that follows them. It reads no part variable, so its texts do
                        ' not depend on which step ran before it, as long as it runs after the
                        ' sizing step.
                        Case -174
                            grpbut(ConstantTable2.ConstantHashValue(398)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421763), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            grpbut(ConstantTable2.ConstantHashValue(520)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421767), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            grpbut(ConstantTable2.ConstantHashValue(521)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3410802), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                            grpbut(ConstantTable2.ConstantHashValue(522)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3421897), StringTable.GetString(3422013), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                            grpbut(ConstantTable2.ConstantHashValue(32)) = oDia.FormatPlain(StringTable.GetString(3423451))
                            ' -10 is a stored literal, not a label. It selects a step only after
                            ' the XOR at the top of the next pass.
                            stepKey = -10
                        Case -173
                            ' LayoutGridC reads styleF in this step. Offset2, Offset3 and Tint2
                            ' are set in a different step, so they reach this call only if that
                            ' step runs earlier in the chain. If it runs later, the layout
                            ' receives those fields at their defaults.
                            styleF.Tint3 = ConstantTable2.ConstantHashValue(251)
                            styleF.Tint4 = ConstantTable2.ConstantHashValue(214)
                            styleF.Tint5 = ConstantTable2.ConstantHashValue(279)
                            ' The last two arguments, (85, 1), match those of the LayoutGridC
                            ' calls in the + 2 and + 3 Cases. The id here is
                            ' ConstantHashValue(4901).
                            PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(4901), styleF, grpbut, oDia, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                            ' This is the second SetPageVisibility call for this procedure. The
                            ' first one is in the sizing step. They run in chain order, and this
                            ' one comes after the grid layout.
                            oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                            stepKey = -52
                        ' This step builds four footer buttons with BuildButtonBasic and then
                        ' calls RestorePage without a SavePage of its own. That RestorePage pairs
                        ' with a SavePage made in some other step, chosen by the chain order.
                        Case -172
                            ' BuildButtonBasic is used only inside the two dispatch loops, and
                            ' every call ends with ConstantHashValue(223). The fourth argument is
                            ' a per-button id, such as (693) here.
                            grpbut(ConstantTable2.ConstantHashValue(110)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421763), StringTable.GetString(3415090), ConstantTable2.ConstantHashValue(693), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(213)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421767), StringTable.GetString(3415125), ConstantTable2.ConstantHashValue(694), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(563)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3410802), StringTable.GetString(3415264), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(658)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3409695), StringTable.GetString(3415331), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                            oDia.RestorePage()
                            stepKey = -59
                        ' This step sizes grpbut and sets dlg_i. ReDim without Preserve discards
                        ' anything written to grpbut before it, so no step that fills grpbut may
                        ' come earlier in the chain. Until this step runs, dlg_i and grpbut still
                        ' hold the caller's values. It also sets part1 and part2, which the header
                        ' join step reads without setting them itself.
                        Case -171
                            dlg_i = ConstantTable2.ConstantHashValue(773)
                            ' Any grpbut index written by any step of this loop must stay at or
                            ' below dlg_i + ConstantHashValue(1) - 1. Otherwise that write raises
                            ' IndexOutOfRangeException partway through the chain, leaving some
                            ' slots filled and others Nothing.
                            ReDim grpbut(dlg_i + ConstantTable2.ConstantHashValue(1) - 1)
                            oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            part1 = StringTable.GetString(3415326)
                            part2 = StringTable.GetString(3415363)
                            stepKey = -9
                        ' This step builds a typed button, a spacer and a plain label, then the
                        ' SetSpacing and FormatPlain 3423650 that open the divider block. The
                        ' spacer BuildSpacer(ConstantHashValue(4)) and the label text 3415434
                        ' appear in the same slots in the second loop's step with the same label.
                        Case -170
                            grpbut(ConstantTable2.ConstantHashValue(26)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3415477), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4899), ConstantTable2.ConstantHashValue(4900), "", ConstantTable2.ConstantHashValue(338))
                            grpbut(ConstantTable2.ConstantHashValue(147)) = oDia.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                            grpbut(ConstantTable2.ConstantHashValue(297)) = oDia.BuildLabelPlain(StringTable.GetString(3415434))
                            ' SetSpacing comes before FormatPlain within one step, so this pairing
                            ' holds whatever the chain order. The label and divider that complete
                            ' the block are built in another step.
                            oDia.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                            grpbut(ConstantTable2.ConstantHashValue(19)) = oDia.FormatPlain(StringTable.GetString(3423650))
                            stepKey = -15
                        ' Three title slots are filled here. The first title, in slot
                        ' ConstantHashValue(65), is built in the step that also calls SavePage and
                        ' TextHeadingC, and the last three in the step that begins with
                        ' LayoutColumns. Their order on the page follows the chain, not the text.
                        Case -169
                            grpbut(ConstantTable2.ConstantHashValue(180)) = oDia.MakeTitle(StringTable.GetString(3423420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(472)) = oDia.MakeTitle(StringTable.GetString(3409442), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(72)) = oDia.MakeTitle(StringTable.GetString(3421897), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' BackupPage and RestoreBackup are called from different steps in this
                            ' loop. The chain order, not the text order, decides which backup each
                            ' RestoreBackup call meets. Keep the pairs in step when adding or
                            ' removing steps.
                            oDia.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            oDia.RestorePage()
                            stepKey = -54
                        Case -168
                            grpbut(ConstantTable2.ConstantHashValue(18)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3415596), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1282), ConstantTable2.ConstantHashValue(658))
                            ' These four parts are not joined in this step. They are read by the
                            ' step that builds shortParts5. Any step that runs in between and
                            ' reassigns part1 to part4 would change that button's text.
                            part1 = StringTable.GetString(3410391)
                            part2 = StringTable.GetString(3415563)
                            part3 = StringTable.GetString(3415679)
                            part4 = StringTable.GetString(3415646)
                            stepKey = -56
                        Case -167
                            grpbut(ConstantTable2.ConstantHashValue(21)) = oDia.FormatPlain(StringTable.GetString(3423793))
                            ' BuildSpacedButtonSimple stands in for the BuildFullButtonHeight call
                            ' that every straight-line Case puts in slot (48). It takes 3423772 as
                            ' its first text and an empty second text. The (187), (0) and (141)
                            ' arguments reappear, with ConstantHashValue(216) placed ahead of
                            ' them.
                            grpbut(ConstantTable2.ConstantHashValue(48)) = oDia.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3423772), "", ConstantTable2.ConstantHashValue(216), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            ' These three styleF fields are used by the LayoutGridC call in the
                            ' step that sets Tint3 to Tint5. This step has to precede that one in
                            ' the chain to have any effect.
                            styleF.Offset2 = ConstantTable2.ConstantHashValue(101)
                            styleF.Offset3 = ConstantTable2.ConstantHashValue(146)
                            styleF.Tint2 = ConstantTable2.ConstantHashValue(248)
                            stepKey = -2
                        Case -166
                            ' Only part3 and part4 are set here. part1 and part2 hold whatever the
                            ' most recent earlier step put in them; the sizing step is one that
                            ' sets both. Reordering the chain so that another step writes them in
                            ' between changes the header text without any error.
                            part3 = StringTable.GetString(3436460)
                            part4 = StringTable.GetString(3436512)
                            ' String.Concat treats Nothing elements as empty, so array slots left
                            ' unassigned add no text. The joined order follows the index values,
                            ' not the order of these lines. Every index used must be below the
                            ' array length ConstantHashValue(6).
                            Dim headerParts5(ConstantTable2.ConstantHashValue(6) - 1) As String
                            headerParts5(ConstantTable2.ConstantHashValue(0)) = part1
                            headerParts5(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                            headerParts5(ConstantTable2.ConstantHashValue(2)) = part2
                            headerParts5(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                            headerParts5(ConstantTable2.ConstantHashValue(7)) = part3
                            headerParts5(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                            headerParts5(ConstantTable2.ConstantHashValue(8)) = part4
                            joined = String.Concat(headerParts5)
                            ' The header cell uses FormatCellRange with ids (4895) and (4896) and
                            ' final value (953). The joined text of this step is consumed here
                            ' before any other step can overwrite joined.
                            grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4895), ConstantTable2.ConstantHashValue(4896), oDia.ResolveText(joined, ""), ConstantTable2.ConstantHashValue(953))
                            ' BuildLabelBox with text 3434796 and the values (155, 161, 0, 1) is
                            ' repeated unchanged in the header step of the second loop.
                            grpbut(ConstantTable2.ConstantHashValue(164)) = oDia.BuildLabelBox(StringTable.GetString(3434796), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            stepKey = -55
                        ' This step fills five body slots with range fields and a typed button.
                        ' The typed button's texts, 3435065 and 3435019, appear again in the
                        ' second loop with different ids.
                        Case -165
                            grpbut(ConstantTable2.ConstantHashValue(15)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3434829), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(1180))
                            grpbut(ConstantTable2.ConstantHashValue(8)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(203), _RangeType), StringTable.GetString(3434985), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1018), ConstantTable2.ConstantHashValue(748))
                            grpbut(ConstantTable2.ConstantHashValue(66)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3435065), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4897), ConstantTable2.ConstantHashValue(4898), StringTable.GetString(3435019), ConstantTable2.ConstantHashValue(353))
                            grpbut(ConstantTable2.ConstantHashValue(24)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3435107), StringTable.GetString(3435184), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(3123))
                            grpbut(ConstantTable2.ConstantHashValue(25)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), _RangeType), StringTable.GetString(3415477), StringTable.GetString(3435184), ConstantTable2.ConstantHashValue(1288), ConstantTable2.ConstantHashValue(152))
                            stepKey = -5
                        ' Here the divider block's label, group and divider are all built inside
                        ' one step, so BeginGroup and EndGroup stay paired whatever the chain
                        ' order. The second loop splits the same pair across two steps.
                        Case -164
                            grpbut(ConstantTable2.ConstantHashValue(3)) = oDia.BuildLabelTextBasic(StringTable.GetString(3423631), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            ' The label refers to the divider slot set two lines down.
                            grpbut(ConstantTable2.ConstantHashValue(30)) = oDia.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                            oDia.BeginGroup()
                            grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.BuildDivider()
                            oDia.EndGroup()
                            stepKey = -14
                        ' This step builds FormatPlain 3423313 and the type-3 and type-4 range
                        ' fields. The FormatPlain 3423337 that precedes them in the straight-line
                        ' Cases is built in a different step here, so its position relative to
                        ' them depends on the chain.
                        Case -163
                            grpbut(ConstantTable2.ConstantHashValue(112)) = oDia.FormatPlain(StringTable.GetString(3423313))
                            grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3423297), StringTable.GetString(3422393), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3423420), StringTable.GetString(3423411), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            grpbut(ConstantTable2.ConstantHashValue(10)) = oDia.FormatPlain(StringTable.GetString(3423400))
                            grpbut(ConstantTable2.ConstantHashValue(7)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3435312), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1282), ConstantTable2.ConstantHashValue(563))
                            stepKey = -11
                        Case -162
                            ' In this loop the footers pass ConstantHashValue(2060) and (4902)
                            ' where other footers pass (210) and (219). The second argument also
                            ' varies per footer, taking (1), (0), (2) or (12), instead of always
                            ' being (15).
                            grpbut(ConstantTable2.ConstantHashValue(474)) = oDia.MakeFooter(StringTable.GetString(3409442), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2060), ConstantTable2.ConstantHashValue(4902), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(657)) = oDia.MakeFooter(StringTable.GetString(3421897), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2060), ConstantTable2.ConstantHashValue(4902), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' This is the second BackupPage call in this loop. It is followed at
                            ' once by RestorePage and a LayoutColumns call that starts the next
                            ' group of footer controls.
                            oDia.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            oDia.RestorePage()
                            ' The last value of this LayoutColumns call is (206). Across the
                            ' method, that is the value used where titles or footers, rather than
                            ' buttons, follow.
                            oDia.LayoutColumns(ConstantTable2.ConstantHashValue(353), ConstantTable2.ConstantHashValue(137), ConstantTable2.ConstantHashValue(206))
                            stepKey = -49
                        Case -161
                            ' Only LeftMargin is set. Every other layoutF field reaches
                            ' LayoutWithStyle at its default.
                            layoutF.LeftMargin = ConstantTable2.ConstantHashValue(338)
                            ' LayoutWithStyle here receives first argument ConstantHashValue(1).
                            ' layoutF has only LeftMargin set, in this same step, so the chain
                            ' order does not affect what it passes.
                            PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(1), layoutF, grpbut, oDia)
                            grpbut(ConstantTable2.ConstantHashValue(4)) = oDia.BuildLabelA()
                            grpbut(ConstantTable2.ConstantHashValue(98)) = oDia.BuildLabelC()
                            ' This slot index equals dlg_i, as set in the sizing step.
                            grpbut(ConstantTable2.ConstantHashValue(773)) = oDia.FormatDefault()
                            stepKey = -50
                        Case -160
                            ' part1 and part2 are not set in this step. They carry over from the
                            ' step that also builds the type-88 and type-648 range fields. The
                            ' joined text has five parts with separators in between, ordered by
                            ' the index values.
                            part3 = StringTable.GetString(3421958)
                            part4 = StringTable.GetString(3422126)
                            part5 = StringTable.GetString(3422109)
                            Dim longParts5(ConstantTable2.ConstantHashValue(25) - 1) As String
                            longParts5(ConstantTable2.ConstantHashValue(0)) = part1
                            longParts5(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                            longParts5(ConstantTable2.ConstantHashValue(2)) = part2
                            longParts5(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                            longParts5(ConstantTable2.ConstantHashValue(7)) = part3
                            longParts5(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                            longParts5(ConstantTable2.ConstantHashValue(8)) = part4
                            longParts5(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3421289)
                            longParts5(ConstantTable2.ConstantHashValue(24)) = part5
                            joined = String.Concat(longParts5)
                            ' The long-list button uses the same slot (152), texts and final
                            ' argument (264) as the long-list buttons of the + 2 and + 3 Cases.
                            grpbut(ConstantTable2.ConstantHashValue(152)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3422094), StringTable.GetString(3421703) & joined, ConstantTable2.ConstantHashValue(264))
                            stepKey = -1
                        ' This step builds TextHeadingE, calls SavePage and SetMargins (303, 206),
                        ' and then builds the first two footers. The remaining footers and the
                        ' RestoreBackup calls live in other steps, so their place in the footer
                        ' row is set by the chain.
                        Case -159
                            grpbut(ConstantTable2.ConstantHashValue(64)) = oDia.TextHeadingE()
                            ' SavePage is called here and again in other steps of this loop. The
                            ' chain order decides which saved state each RestorePage call returns
                            ' to.
                            oDia.SavePage()
                            oDia.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
                            grpbut(ConstantTable2.ConstantHashValue(41)) = oDia.MakeFooter(StringTable.GetString(3423297), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2060), ConstantTable2.ConstantHashValue(4902), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(42)) = oDia.MakeFooter(StringTable.GetString(3423420), ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2060), ConstantTable2.ConstantHashValue(4902), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stepKey = -13
                        ' This step builds three footers and calls RestoreBackup, then adds
                        ' FormatPlain 3423751, the control that precedes the footer button row in
                        ' the straight-line Cases.
                        Case -158
                            grpbut(ConstantTable2.ConstantHashValue(528)) = oDia.MakeFooter(StringTable.GetString(3433625), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2060), ConstantTable2.ConstantHashValue(4902), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(43)) = oDia.MakeFooter(StringTable.GetString(3433718), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2060), ConstantTable2.ConstantHashValue(4902), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(301)) = oDia.MakeFooter(StringTable.GetString(3433682), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2060), ConstantTable2.ConstantHashValue(4902), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' RestoreBackup here and in the step that makes the last three titles
                            ' pair with the two BackupPage calls elsewhere in this loop.
                            oDia.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            grpbut(ConstantTable2.ConstantHashValue(121)) = oDia.FormatPlain(StringTable.GetString(3423751))
                            ' The next key comes from a call, not a literal, so the following step
                            ' cannot be read from this block alone. It is still XORed with
                            ' ConstantHashValue(52) before dispatch.
                            stepKey = ConstantTable.SelectConstant(172)
                        ' BuildLabelB and TextHeadingC complete the five-call sequence whose first
                        ' three calls are in the LayoutWithStyle step. SavePage and SetMargins
                        ' (339, 206) then precede the first title, in slot ConstantHashValue(65).
                        Case -157
                            grpbut(ConstantTable2.ConstantHashValue(27)) = oDia.BuildLabelB()
                            grpbut(ConstantTable2.ConstantHashValue(23)) = oDia.TextHeadingC()
                            oDia.SavePage()
                            oDia.SetMargins(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(206))
                            grpbut(ConstantTable2.ConstantHashValue(65)) = oDia.MakeTitle(StringTable.GetString(3423297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            stepKey = -6
                        ' This step builds the second label box, FormatPlain 3416931, two typed
                        ' buttons and FormatPlain 3423337. The slot ConstantHashValue(6) button
                        ' passes (0) as its third argument, where the matching call in the second
                        ' loop passes (1).
                        Case -156
                            grpbut(ConstantTable2.ConstantHashValue(166)) = oDia.BuildLabelBox(StringTable.GetString(3434054), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            grpbut(ConstantTable2.ConstantHashValue(113)) = oDia.FormatPlain(StringTable.GetString(3416931))
                            grpbut(ConstantTable2.ConstantHashValue(6)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3417084), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1780), ConstantTable2.ConstantHashValue(3129), "", ConstantTable2.ConstantHashValue(338))
                            grpbut(ConstantTable2.ConstantHashValue(114)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3434410), ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(2580), ConstantTable2.ConstantHashValue(1170), "", ConstantTable2.ConstantHashValue(191))
                            grpbut(ConstantTable2.ConstantHashValue(9)) = oDia.FormatPlain(StringTable.GetString(3423337))
                            stepKey = -16
                        Case -155
                            ' part1 to part4 come from earlier steps and are not set here. The
                            ' step that loads them must run before this one, and no other step
                            ' that rewrites them may run in between.
                            Dim shortParts5(ConstantTable2.ConstantHashValue(6) - 1) As String
                            shortParts5(ConstantTable2.ConstantHashValue(0)) = part1
                            shortParts5(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                            shortParts5(ConstantTable2.ConstantHashValue(2)) = part2
                            shortParts5(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                            shortParts5(ConstantTable2.ConstantHashValue(7)) = part3
                            shortParts5(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                            shortParts5(ConstantTable2.ConstantHashValue(8)) = part4
                            joined = String.Concat(shortParts5)
                            ' The short-list button uses the same slot (518), texts and final
                            ' argument as the short-list buttons of the + 2 and + 3 Cases. Its
                            ' joined text comes from whatever part1 to part4 hold when this step
                            ' runs.
                            grpbut(ConstantTable2.ConstantHashValue(518)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3421707), StringTable.GetString(3421703) & joined, ConstantTable2.ConstantHashValue(264))
                            grpbut(ConstantTable2.ConstantHashValue(499)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421802), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                            grpbut(ConstantTable2.ConstantHashValue(13)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421763), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            grpbut(ConstantTable2.ConstantHashValue(14)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421767), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            stepKey = -60
                        ' This step opens with SavePage and SetMargins (89, 309) and builds three
                        ' footer buttons, but contains no RestorePage. The RestorePage calls of
                        ' this loop sit in other steps, so the chain order decides where this
                        ' button group ends.
                        Case -154
                            oDia.SavePage()
                            oDia.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                            grpbut(ConstantTable2.ConstantHashValue(103)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423297), StringTable.GetString(3432620), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(258)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423420), StringTable.GetString(3423337), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(194)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423898), StringTable.GetString(3432693), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                            stepKey = -7
                        ' LayoutColumns (136, 303, 206) is followed by the last three titles and a
                        ' RestoreBackup. This is one of the loop's two RestoreBackup calls, each
                        ' paired with a BackupPage call by chain order.
                        Case -153
                            oDia.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
                            grpbut(ConstantTable2.ConstantHashValue(118)) = oDia.MakeTitle(StringTable.GetString(3433625), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(120)) = oDia.MakeTitle(StringTable.GetString(3433718), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(111)) = oDia.MakeTitle(StringTable.GetString(3433682), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            oDia.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            stepKey = -12
                        ' LayoutColumns (136, 32, 309) positions a row of four footer buttons.
                        ' Like every LayoutColumns call in the method that ends in (309), it is
                        ' followed directly by buttons.
                        Case -152
                            oDia.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(32), ConstantTable2.ConstantHashValue(309))
                            grpbut(ConstantTable2.ConstantHashValue(97)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3432727), StringTable.GetString(3432715), ConstantTable2.ConstantHashValue(2584), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(95)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3432861), StringTable.GetString(3432837), ConstantTable2.ConstantHashValue(2585), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3433066), StringTable.GetString(3439632), ConstantTable2.ConstantHashValue(1293), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(170)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3439704), StringTable.GetString(3439789), ConstantTable2.ConstantHashValue(3128), ConstantTable2.ConstantHashValue(223))
                            stepKey = -57
                        Case -151
                            grpbut(ConstantTable2.ConstantHashValue(17)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3410802), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                            grpbut(ConstantTable2.ConstantHashValue(519)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(3421922), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                            grpbut(ConstantTable2.ConstantHashValue(71)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3421897), StringTable.GetString(3422013), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                            ' Only part1 and part2 are set here. The long join step adds part3 to
                            ' part5 itself and reads these two as left by this step, unless
                            ' another step overwrites them first.
                            part1 = StringTable.GetString(3421994)
                            part2 = StringTable.GetString(3421982)
                            stepKey = -51
                        Case -150
                            ' The last two footer buttons carry ids ConstantHashValue(4903) and
                            ' (1296). Because of the Return below, nothing else runs for this
                            ' procedure after them.
                            grpbut(ConstantTable2.ConstantHashValue(5)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3440512), StringTable.GetString(3440609), ConstantTable2.ConstantHashValue(4903), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3440606), StringTable.GetString(3438649), ConstantTable2.ConstantHashValue(1296), ConstantTable2.ConstantHashValue(223))
                            ' This Return is the only way out of the loop. It also ends the Sub
                            ' for this procedure, so the last two footer buttons built here are
                            ' always the final controls written.
                            Return
                        Case Else
                            ' Unknown keys restart the sequence, so steps that already ran will
                            ' run again and rewrite their slots.
                            stepKey = SampleSizeCalculator2.SelectConstant(84)
                    End Select
                Loop

            Case ConstantTable2.ConstantHashValue(678) + 6
                frm = StringTable.GetString(3416721)
                dlg_i = ConstantTable2.ConstantHashValue(98)
                ' ReDim discards the caller's array. Slot ConstantHashValue(98), filled below,
                ' equals dlg_i.
                ReDim grpbut(dlg_i + ConstantTable2.ConstantHashValue(1) - 1)
                oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The header is a single string, 3438632, resolved before FormatCellWithValue as
                ' in the + 4 Case, with id ConstantHashValue(4904).
                grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4904), oDia.ResolveText(StringTable.GetString(3438632), ""), ConstantTable2.ConstantHashValue(85))
                grpbut(ConstantTable2.ConstantHashValue(113)) = oDia.FormatPlain(StringTable.GetString(3416931))
                grpbut(ConstantTable2.ConstantHashValue(6)) = oDia.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3438695), StringTable.GetString(3417084), ConstantTable2.ConstantHashValue(338))
                grpbut(ConstantTable2.ConstantHashValue(9)) = oDia.FormatPlain(StringTable.GetString(3423337))
                grpbut(ConstantTable2.ConstantHashValue(112)) = oDia.FormatPlain(StringTable.GetString(3423313))
                grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3423297), StringTable.GetString(3422393), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                ' This type-4 range field has second text 3438768, instead of the 3423411 used by
                ' the other procedures.
                grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3423420), StringTable.GetString(3438768), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                grpbut(ConstantTable2.ConstantHashValue(10)) = oDia.FormatPlain(StringTable.GetString(3423400))
                ' A range field of type ConstantHashValue(41) appears only here in the method. Its
                ' texts are 3438759 and 3438728, and its final id is (2584).
                grpbut(ConstantTable2.ConstantHashValue(7)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(41), _RangeType), StringTable.GetString(3438759), StringTable.GetString(3438728), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2584))
                grpbut(ConstantTable2.ConstantHashValue(32)) = oDia.FormatPlain(StringTable.GetString(3423451))
                ' These two type-158 range fields share fourth argument (1016). Their second texts
                ' are 3421835 and 3438788, and their final ids (1179) and (1177).
                grpbut(ConstantTable2.ConstantHashValue(15)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3438843), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(1179))
                grpbut(ConstantTable2.ConstantHashValue(8)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3438812), StringTable.GetString(3438788), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(1177))
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(19)) = oDia.FormatPlain(StringTable.GetString(3423650))
                grpbut(ConstantTable2.ConstantHashValue(3)) = oDia.BuildLabelTextBasic(StringTable.GetString(3423631), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label refers to the divider slot set two lines down.
                grpbut(ConstantTable2.ConstantHashValue(30)) = oDia.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                oDia.BeginGroup()
                grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.BuildDivider()
                oDia.EndGroup()
                ' Only three layoutG fields are set. The others keep their defaults.
                layoutG.Width = ConstantTable2.ConstantHashValue(203)
                layoutG.RightMargin = ConstantTable2.ConstantHashValue(204)
                layoutG.RowHeight = ConstantTable2.ConstantHashValue(821)
                ' LayoutWithStyle gets first argument (0), as in the first and + 1 Cases, and
                ' layoutG's three fields equal those of layoutA.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(0), layoutG, grpbut, oDia)
                grpbut(ConstantTable2.ConstantHashValue(4)) = oDia.BuildLabelA()
                ' This slot index equals dlg_i.
                grpbut(ConstantTable2.ConstantHashValue(98)) = oDia.BuildLabelC()
                grpbut(ConstantTable2.ConstantHashValue(166)) = oDia.FormatDefault()
                grpbut(ConstantTable2.ConstantHashValue(27)) = oDia.BuildLabelB()
                grpbut(ConstantTable2.ConstantHashValue(23)) = oDia.TextHeadingC()
                grpbut(ConstantTable2.ConstantHashValue(65)) = oDia.MakeTitle(StringTable.GetString(3408181), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The first title, 3408181, matches the first title of the + 4 Case and has its
                ' footer below. The second title, 3438888, is used only here.
                grpbut(ConstantTable2.ConstantHashValue(120)) = oDia.MakeTitle(StringTable.GetString(3438888), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(21)) = oDia.FormatPlain(StringTable.GetString(3423793))
                grpbut(ConstantTable2.ConstantHashValue(48)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3423782), StringTable.GetString(3423772), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Six style fields are set. The rest reach LayoutPanelA at their defaults.
                styleG.Offset2 = ConstantTable2.ConstantHashValue(147)
                styleG.Offset3 = ConstantTable2.ConstantHashValue(110)
                styleG.Tint2 = ConstantTable2.ConstantHashValue(213)
                styleG.Tint3 = ConstantTable2.ConstantHashValue(111)
                styleG.Tint4 = ConstantTable2.ConstantHashValue(118)
                styleG.Tint5 = ConstantTable2.ConstantHashValue(108)
                ' LayoutPanelA gets id (4905) and last argument (85); the first Case calls it with
                ' (238). styleG's six fields match the first six fields of styleE, but here they
                ' reach a different helper.
                PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(4905), styleG, grpbut, oDia, ConstantTable2.ConstantHashValue(85))
                oDia.SetSpacing(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                grpbut(ConstantTable2.ConstantHashValue(64)) = oDia.TextHeadingE()
                ' (98, 206) repeats the spacing values used before the divider block, as in the +
                ' 4 Case.
                oDia.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                grpbut(ConstantTable2.ConstantHashValue(41)) = oDia.MakeFooter(StringTable.GetString(3408181), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                grpbut(ConstantTable2.ConstantHashValue(121)) = oDia.FormatPlain(StringTable.GetString(3423751))
                ' Three buttons are built after SavePage. RestorePage and LayoutColumns then begin
                ' a second group of two.
                oDia.SavePage()
                ' The first group holds three buttons placed after SetMargins (149, 309).
                ' LayoutColumns (42, 206, 309), called after RestorePage, places the other two.
                oDia.SetMargins(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(309))
                grpbut(ConstantTable2.ConstantHashValue(258)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423828), StringTable.GetString(3423297))
                grpbut(ConstantTable2.ConstantHashValue(97)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423112), StringTable.GetString(3423420))
                grpbut(ConstantTable2.ConstantHashValue(5)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3408354), StringTable.GetString(3438856))
                oDia.RestorePage()
                oDia.LayoutColumns(ConstantTable2.ConstantHashValue(42), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3438853), StringTable.GetString(3438967))
                ' This is the last control of this Case. Its second text, 3433066, is also the
                ' first text of a BuildButtonBasic call in each dispatch loop.
                grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3439023), StringTable.GetString(3433066))

            ' This label is not an offset of ConstantHashValue(678), so it stands apart from the
            ' consecutive codes above. It is still tested only after all of them, in text order.
            Case ConstantTable2.ConstantHashValue(332)
                ' As in the first loop, frm is set once before the chain begins, and a restart
                ' does not touch it.
                frm = StringTable.GetString(3416721)
                ' The second dispatch loop works the same way as the first, but it starts from
                ' ConstantTable.SelectConstant(184) and XORs with ConstantHashValue(208). Its Case
                ' labels overlap the labels of the earlier loop, but the two use separate key
                ' variables and do not affect each other. The literal stored in nextStep is the
                ' next label XOR ConstantHashValue(208).
                Dim nextStep As Integer = ConstantTable.SelectConstant(184)
                ' The loop ends only through the Return in the step that builds the last four
                ' footer buttons. Case Else reloads the starting key, so a literal that matches no
                ' step makes the whole sequence run again.
                Do
                    ' The mask here is ConstantHashValue(208), not (52). A literal copied from a
                    ' step of the first loop would therefore select a different step in this loop,
                    ' or none at all.
                    nextStep = nextStep Xor ConstantTable2.ConstantHashValue(208)
                    ' There are twenty-one labels, -177 to -157, each appearing once. They overlap
                    ' the first loop's labels from -174 to -157, but this Select tests nextStep
                    ' only, so a shared number names unrelated steps in the two loops.
                    Select Case nextStep
                        ' This step builds FormatPlain 3423400 and a type-158 range field. It
                        ' loads part1 to part4 with the same strings that the first loop loads for
                        ' its short-list join. The short join of this loop reads them, unless
                        ' another step overwrites them first.
                        Case -177
                            grpbut(ConstantTable2.ConstantHashValue(10)) = oDia.FormatPlain(StringTable.GetString(3423400))
                            grpbut(ConstantTable2.ConstantHashValue(7)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3438991), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1282), ConstantTable2.ConstantHashValue(3133))
                            part1 = StringTable.GetString(3410391)
                            part2 = StringTable.GetString(3415563)
                            part3 = StringTable.GetString(3415679)
                            part4 = StringTable.GetString(3415646)
                            ' -46 is a stored literal. It becomes a label only after the XOR with
                            ' ConstantHashValue(208).
                            nextStep = -46
                        Case -176
                            grpbut(ConstantTable2.ConstantHashValue(42)) = oDia.MakeFooter(StringTable.GetString(3423420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(474)) = oDia.MakeFooter(StringTable.GetString(3409442), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(657)) = oDia.MakeFooter(StringTable.GetString(3421897), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' This is one of two BackupPage calls in this loop. The RestoreBackup
                            ' calls are in other steps, so the chain order decides how they pair.
                            oDia.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            oDia.RestorePage()
                            ' These values, (953, 173, 206), are the same as those of the
                            ' LayoutColumns call in the step that builds slots (472) and (72), so
                            ' both groups start with identical column values.
                            oDia.LayoutColumns(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(206))
                            nextStep = -25
                        ' This step builds the last long-list range field, FormatPlain 3423451, a
                        ' FormatRaw label in slot (98) and three more body fields. Among them is a
                        ' typed button with texts 3435065 and 3435019, which the first loop also
                        ' uses.
                        Case -175
                            grpbut(ConstantTable2.ConstantHashValue(522)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3421897), StringTable.GetString(3422013), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                            grpbut(ConstantTable2.ConstantHashValue(32)) = oDia.FormatPlain(StringTable.GetString(3423451))
                            grpbut(ConstantTable2.ConstantHashValue(98)) = oDia.FormatRaw(StringTable.GetString(3437823))
                            grpbut(ConstantTable2.ConstantHashValue(15)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3434829), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(3141))
                            grpbut(ConstantTable2.ConstantHashValue(18)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3435065), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4508), ConstantTable2.ConstantHashValue(4907), StringTable.GetString(3435019), ConstantTable2.ConstantHashValue(584))
                            grpbut(ConstantTable2.ConstantHashValue(24)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3438090), StringTable.GetString(3438264), ConstantTable2.ConstantHashValue(1016), ConstantTable2.ConstantHashValue(3140))
                            nextStep = -27
                        ' SavePage and SetMargins (89, 309) open a footer button row that this
                        ' step does not close. The row continues in the step that builds slots
                        ' (213), (563) and (658) and ends with RestorePage; the chain order
                        ' decides whether those steps run next to each other.
                        Case -174
                            oDia.SavePage()
                            oDia.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                            grpbut(ConstantTable2.ConstantHashValue(258)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423297), StringTable.GetString(3432620), ConstantTable2.ConstantHashValue(224), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(103)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423420), StringTable.GetString(3423337), ConstantTable2.ConstantHashValue(225), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(194)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3423898), StringTable.GetString(3432693), ConstantTable2.ConstantHashValue(1023), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(110)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421763), StringTable.GetString(3415090), ConstantTable2.ConstantHashValue(693), ConstantTable2.ConstantHashValue(223))
                            nextStep = -23
                        Case -173
                            ' These three titles, in slots (120), (111) and (108), are built
                            ' before a RestoreBackup call. Their footers, built in another step,
                            ' reuse ids 3433718, 3438543 and 3436593.
                            grpbut(ConstantTable2.ConstantHashValue(120)) = oDia.MakeTitle(StringTable.GetString(3433718), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(111)) = oDia.MakeTitle(StringTable.GetString(3438543), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(108)) = oDia.MakeTitle(StringTable.GetString(3436593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' RestoreBackup is called in two steps of this loop. Each call pairs
                            ' with the BackupPage calls according to chain order.
                            oDia.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            ' FormatPlain 3423793 and the slot (48) button follow RestoreBackup
                            ' within the same step, so they always come right after it, whatever
                            ' the chain order.
                            grpbut(ConstantTable2.ConstantHashValue(21)) = oDia.FormatPlain(StringTable.GetString(3423793))
                            grpbut(ConstantTable2.ConstantHashValue(48)) = oDia.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3423782), StringTable.GetString(3423772), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            nextStep = -17
                        ' Four footers, including the one in slot (773), come before one of the
                        ' loop's two RestoreBackup calls. FormatPlain 3423751 then closes the
                        ' footer section, as it does in the straight-line Cases.
                        Case -172
                            grpbut(ConstantTable2.ConstantHashValue(528)) = oDia.MakeFooter(StringTable.GetString(3436702), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(43)) = oDia.MakeFooter(StringTable.GetString(3433718), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(301)) = oDia.MakeFooter(StringTable.GetString(3438543), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' This slot index equals dlg_i, as set in the sizing step.
                            grpbut(ConstantTable2.ConstantHashValue(773)) = oDia.MakeFooter(StringTable.GetString(3436593), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            oDia.RestoreBackup(ConstantTable2.ConstantHashValue(1) <> 0)
                            grpbut(ConstantTable2.ConstantHashValue(121)) = oDia.FormatPlain(StringTable.GetString(3423751))
                            nextStep = -31
                        Case -171
                            ' LayoutGridC reads styleH, which is filled in a separate step. If
                            ' that step has not run yet, every field arrives at its default.
                            PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(4910), styleH, grpbut, oDia, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                            ' This second SetPageVisibility passes (218, 85), the same values as
                            ' the first loop's second call. The first call, with (306, 160), is in
                            ' the sizing step.
                            oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1) <> 0)
                            grpbut(ConstantTable2.ConstantHashValue(64)) = oDia.TextHeadingE()
                            ' SavePage and SetMargins (303, 206) come before the first footer, in
                            ' slot (41). The remaining footers are built in other steps.
                            oDia.SavePage()
                            oDia.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
                            grpbut(ConstantTable2.ConstantHashValue(41)) = oDia.MakeFooter(StringTable.GetString(3423297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            nextStep = -29
                        ' This step builds body fields. The label text 3415434 and the spacer in
                        ' slots (297) and (147) match the first loop's step with the same label.
                        ' The typed button repeats the first text, 3436966, of the range field
                        ' built just above it.
                        Case -170
                            grpbut(ConstantTable2.ConstantHashValue(25)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), _RangeType), StringTable.GetString(3436966), StringTable.GetString(3435184), ConstantTable2.ConstantHashValue(1288), ConstantTable2.ConstantHashValue(3139))
                            grpbut(ConstantTable2.ConstantHashValue(26)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3436966), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4908), ConstantTable2.ConstantHashValue(4909), "", ConstantTable2.ConstantHashValue(338))
                            grpbut(ConstantTable2.ConstantHashValue(147)) = oDia.BuildSpacer(ConstantTable2.ConstantHashValue(4))
                            grpbut(ConstantTable2.ConstantHashValue(297)) = oDia.BuildLabelPlain(StringTable.GetString(3415434))
                            ' FormatRaw with text 3436929 heads the range field of type
                            ' ConstantHashValue(83) on the next line; that type is used only here.
                            grpbut(ConstantTable2.ConstantHashValue(45)) = oDia.FormatRaw(StringTable.GetString(3436929))
                            grpbut(ConstantTable2.ConstantHashValue(8)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(83), _RangeType), StringTable.GetString(3437024), StringTable.GetString(3408049), ConstantTable2.ConstantHashValue(1018), ConstantTable2.ConstantHashValue(3142))
                            nextStep = -22
                        Case -169
                            ' This closes the group opened in the step that places the divider.
                            ' The two steps must stay in that order in the chain.
                            oDia.EndGroup()
                            ' Only LeftMargin is set. The other layoutH fields keep their
                            ' defaults.
                            layoutH.LeftMargin = ConstantTable2.ConstantHashValue(338)
                            ' layoutH has only LeftMargin set, in this same step, so the value
                            ' LayoutWithStyle receives does not depend on chain order.
                            PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(1), layoutH, grpbut, oDia)
                            grpbut(ConstantTable2.ConstantHashValue(4)) = oDia.BuildLabelA()
                            grpbut(ConstantTable2.ConstantHashValue(209)) = oDia.BuildLabelC()
                            grpbut(ConstantTable2.ConstantHashValue(448)) = oDia.FormatDefault()
                            ' The next key comes from Support.ValueSource.SeedKey(76), not from a
                            ' literal, so the following step cannot be seen here. It is still
                            ' XORed with ConstantHashValue(208) before dispatch.
                            nextStep = Support.ValueSource.SeedKey(76)
                        Case -168
                            ' Only part4 is set here. part1 to part3 come from the sizing step,
                            ' unless a step chained in between has reassigned them.
                            part4 = StringTable.GetString(3437247)
                            Dim headerParts8(ConstantTable2.ConstantHashValue(6) - 1) As String
                            headerParts8(ConstantTable2.ConstantHashValue(0)) = part1
                            headerParts8(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                            headerParts8(ConstantTable2.ConstantHashValue(2)) = part2
                            headerParts8(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                            headerParts8(ConstantTable2.ConstantHashValue(7)) = part3
                            headerParts8(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                            headerParts8(ConstantTable2.ConstantHashValue(8)) = part4
                            joined = String.Concat(headerParts8)
                            ' FormatCellRange gets ids (4691) and (4906) and final value (708).
                            ' ResolveText consumes this step's join before any other step can
                            ' change joined.
                            grpbut(ConstantTable2.ConstantHashValue(1)) = oDia.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4691), ConstantTable2.ConstantHashValue(4906), oDia.ResolveText(joined, ""), ConstantTable2.ConstantHashValue(708))
                            grpbut(ConstantTable2.ConstantHashValue(164)) = oDia.BuildLabelBox(StringTable.GetString(3434796), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            ' The two label boxes, in slots (164) and (166), are built together in
                            ' this step, whereas the first loop builds them in separate steps.
                            grpbut(ConstantTable2.ConstantHashValue(166)) = oDia.BuildLabelBox(StringTable.GetString(3434054), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            grpbut(ConstantTable2.ConstantHashValue(113)) = oDia.FormatPlain(StringTable.GetString(3416931))
                            nextStep = -20
                        ' The group opened by BeginGroup here is not closed in this step. EndGroup
                        ' is at the start of the step that lays out layoutH. The divider, and
                        ' anything built by steps chained in between, falls inside the group.
                        ' Moving either step breaks the pairing.
                        Case -167
                            oDia.SetSpacing(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                            grpbut(ConstantTable2.ConstantHashValue(19)) = oDia.FormatPlain(StringTable.GetString(3423650))
                            grpbut(ConstantTable2.ConstantHashValue(3)) = oDia.BuildLabelTextBasic(StringTable.GetString(3423631), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            ' The label refers to the divider slot set on the next line of this
                            ' step.
                            grpbut(ConstantTable2.ConstantHashValue(30)) = oDia.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                            oDia.BeginGroup()
                            grpbut(ConstantTable2.ConstantHashValue(109)) = oDia.BuildDivider()
                            nextStep = -28
                        ' This step builds three footer buttons, calls RestorePage, places a new
                        ' column with LayoutColumns (136, 147, 309), and then builds one more
                        ' button, in slot (95).
                        Case -166
                            grpbut(ConstantTable2.ConstantHashValue(213)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3421767), StringTable.GetString(3415125), ConstantTable2.ConstantHashValue(694), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(563)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3410802), StringTable.GetString(3415264), ConstantTable2.ConstantHashValue(703), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(658)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3409695), StringTable.GetString(3415331), ConstantTable2.ConstantHashValue(704), ConstantTable2.ConstantHashValue(223))
                            oDia.RestorePage()
                            oDia.LayoutColumns(ConstantTable2.ConstantHashValue(136), ConstantTable2.ConstantHashValue(147), ConstantTable2.ConstantHashValue(309))
                            grpbut(ConstantTable2.ConstantHashValue(95)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3427526), StringTable.GetString(3427607), ConstantTable2.ConstantHashValue(4567), ConstantTable2.ConstantHashValue(223))
                            nextStep = -48
                        Case -165
                            grpbut(ConstantTable2.ConstantHashValue(519)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(3421922), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                            grpbut(ConstantTable2.ConstantHashValue(71)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3421897), StringTable.GetString(3422013), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                            ' These four parts are read by the step that builds longParts8, which
                            ' adds part5 itself. A step in between that rewrites part1 to part4
                            ' changes that button's text.
                            part1 = StringTable.GetString(3421994)
                            part2 = StringTable.GetString(3421982)
                            part3 = StringTable.GetString(3421958)
                            part4 = StringTable.GetString(3422126)
                            nextStep = -19
                        Case -164
                            ' styleH is filled here but read by the LayoutGridC call in another
                            ' step. This step has to come earlier in the chain for these fields to
                            ' reach that call.
                            styleH.Offset2 = ConstantTable2.ConstantHashValue(101)
                            styleH.Offset3 = ConstantTable2.ConstantHashValue(146)
                            styleH.Tint2 = ConstantTable2.ConstantHashValue(248)
                            styleH.Tint3 = ConstantTable2.ConstantHashValue(251)
                            styleH.Tint4 = ConstantTable2.ConstantHashValue(214)
                            styleH.Tint5 = ConstantTable2.ConstantHashValue(279)
                            nextStep = -26
                        ' BuildLabelB and TextHeadingC finish the five-call sequence begun in the
                        ' layoutH step. SavePage and SetMargins (303, 206) then precede the first
                        ' two titles.
                        Case -163
                            grpbut(ConstantTable2.ConstantHashValue(27)) = oDia.BuildLabelB()
                            grpbut(ConstantTable2.ConstantHashValue(23)) = oDia.TextHeadingC()
                            oDia.SavePage()
                            oDia.SetMargins(ConstantTable2.ConstantHashValue(303), ConstantTable2.ConstantHashValue(206))
                            grpbut(ConstantTable2.ConstantHashValue(65)) = oDia.MakeTitle(StringTable.GetString(3423297), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(180)) = oDia.MakeTitle(StringTable.GetString(3423420), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            nextStep = -47
                        Case -162
                            ' part1 to part4 are not set in this step. They carry over from
                            ' whatever step last assigned them.
                            part5 = StringTable.GetString(3422109)
                            Dim longParts8(ConstantTable2.ConstantHashValue(25) - 1) As String
                            longParts8(ConstantTable2.ConstantHashValue(0)) = part1
                            longParts8(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                            longParts8(ConstantTable2.ConstantHashValue(2)) = part2
                            longParts8(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                            longParts8(ConstantTable2.ConstantHashValue(7)) = part3
                            longParts8(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                            longParts8(ConstantTable2.ConstantHashValue(8)) = part4
                            longParts8(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(3421289)
                            longParts8(ConstantTable2.ConstantHashValue(24)) = part5
                            joined = String.Concat(longParts8)
                            ' Here the joined text is passed as its own argument. The other Cases
                            ' instead append it to string 3421703.
                            grpbut(ConstantTable2.ConstantHashValue(152)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3426209), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1873), ConstantTable2.ConstantHashValue(1874), joined, ConstantTable2.ConstantHashValue(264))
                            grpbut(ConstantTable2.ConstantHashValue(398)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421763), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            grpbut(ConstantTable2.ConstantHashValue(520)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421767), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            grpbut(ConstantTable2.ConstantHashValue(521)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3410802), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                            nextStep = -30
                        ' This step builds two typed buttons, FormatPlain 3423337 and 3423313, and
                        ' the type-3 and type-4 range fields. Within the one step, it keeps the
                        ' order used in the straight-line Cases.
                        Case -161
                            grpbut(ConstantTable2.ConstantHashValue(6)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3417084), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1780), ConstantTable2.ConstantHashValue(3109), "", ConstantTable2.ConstantHashValue(338))
                            ' The third argument, ConstantHashValue(2), appears in that position
                            ' in no other BuildTypedButtonHeight call in the method.
                            grpbut(ConstantTable2.ConstantHashValue(114)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3424339), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1504), ConstantTable2.ConstantHashValue(424), "", ConstantTable2.ConstantHashValue(353))
                            grpbut(ConstantTable2.ConstantHashValue(9)) = oDia.FormatPlain(StringTable.GetString(3423337))
                            grpbut(ConstantTable2.ConstantHashValue(112)) = oDia.FormatPlain(StringTable.GetString(3423313))
                            grpbut(ConstantTable2.ConstantHashValue(2)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3423297), StringTable.GetString(3422393), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            grpbut(ConstantTable2.ConstantHashValue(12)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3423420), StringTable.GetString(3423411), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            nextStep = -4
                        ' This step sizes grpbut and sets dlg_i. Any grpbut write from a step
                        ' chained before it is discarded by the ReDim. part1 to part3 set here are
                        ' read by the header join step, which adds only part4.
                        Case -160
                            dlg_i = ConstantTable2.ConstantHashValue(773)
                            ' All grpbut indexes written in this loop must be at or below dlg_i +
                            ' ConstantHashValue(1) - 1. An out-of-range index stops the chain with
                            ' IndexOutOfRangeException.
                            ReDim grpbut(dlg_i + ConstantTable2.ConstantHashValue(1) - 1)
                            oDia.SetPageVisibility(ConstantTable2.ConstantHashValue(306), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            part1 = StringTable.GetString(3415326)
                            part2 = StringTable.GetString(3415363)
                            ' Unlike the first loop's sizing step, this one also sets part3
                            ' (3424841), so the header join needs to add only part4.
                            part3 = StringTable.GetString(3424841)
                            nextStep = -21
                        Case -159
                            ' part1 to part4 come from an earlier step. This step has to run after
                            ' that step and before any step that reassigns them.
                            Dim shortParts8(ConstantTable2.ConstantHashValue(6) - 1) As String
                            shortParts8(ConstantTable2.ConstantHashValue(0)) = part1
                            shortParts8(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3421289)
                            shortParts8(ConstantTable2.ConstantHashValue(2)) = part2
                            shortParts8(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3421289)
                            shortParts8(ConstantTable2.ConstantHashValue(7)) = part3
                            shortParts8(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3421289)
                            shortParts8(ConstantTable2.ConstantHashValue(8)) = part4
                            joined = String.Concat(shortParts8)
                            ' The joined text is passed as its own argument to
                            ' BuildTypedButtonHeight, with ids (1871) and (1872). The long-list
                            ' button in another step uses (1873) and (1874) with the same text,
                            ' 3426209.
                            grpbut(ConstantTable2.ConstantHashValue(518)) = oDia.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3426209), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1871), ConstantTable2.ConstantHashValue(1872), joined, ConstantTable2.ConstantHashValue(264))
                            grpbut(ConstantTable2.ConstantHashValue(499)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421802), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                            grpbut(ConstantTable2.ConstantHashValue(13)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421763), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            grpbut(ConstantTable2.ConstantHashValue(14)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3421767), StringTable.GetString(3421775), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            grpbut(ConstantTable2.ConstantHashValue(17)) = oDia.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3410802), StringTable.GetString(3421835), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                            nextStep = -24
                        ' This step builds two titles, then calls BackupPage, RestorePage and
                        ' LayoutColumns (953, 173, 206), then builds one more title in slot (118).
                        ' In doing so it ends one title group and starts the next.
                        Case -158
                            grpbut(ConstantTable2.ConstantHashValue(472)) = oDia.MakeTitle(StringTable.GetString(3409442), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            grpbut(ConstantTable2.ConstantHashValue(72)) = oDia.MakeTitle(StringTable.GetString(3421897), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            oDia.BackupPage(ConstantTable2.ConstantHashValue(1) <> 0)
                            oDia.RestorePage()
                            oDia.LayoutColumns(ConstantTable2.ConstantHashValue(953), ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(206))
                            grpbut(ConstantTable2.ConstantHashValue(118)) = oDia.MakeTitle(StringTable.GetString(3436702), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            nextStep = -32
                        Case -157
                            ' These are the four final footer buttons, with ids (4351), (4352),
                            ' (4354) and (4911). Like every BuildButtonBasic call, they end with
                            ' (223).
                            grpbut(ConstantTable2.ConstantHashValue(33)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3433066), StringTable.GetString(3439632), ConstantTable2.ConstantHashValue(4351), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(94)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3432294), StringTable.GetString(3432272), ConstantTable2.ConstantHashValue(4352), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(5)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3432265), StringTable.GetString(3432258), ConstantTable2.ConstantHashValue(4354), ConstantTable2.ConstantHashValue(223))
                            grpbut(ConstantTable2.ConstantHashValue(97)) = oDia.BuildButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3432381), StringTable.GetString(3432374), ConstantTable2.ConstantHashValue(4911), ConstantTable2.ConstantHashValue(223))
                            ' This Return is the only exit from the loop and from the Sub for this
                            ' procedure.
                            Return
                        Case Else
                            ' An unknown key restarts the chain from the top. Steps already run
                            ' will build their controls again.
                            nextStep = ConstantTable.SelectConstant(184)
                    End Select
                Loop

        End Select
    End Sub

End Module
