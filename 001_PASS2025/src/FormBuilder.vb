' Builds one form description, picked by an integer code, through calls on a PanelState passed in
' as db. The results go into the caller's variables: a caption into title, a slot count into
' colcount and one built entry into each used slot of colinfo. Each branch of the Select Case
' follows the same arc. It sizes colinfo and sets up the page, then builds a heading cell and
' buttons, a table with its label, a fixed group of five labels, titles, a layout pass, a heading,
' footers, and finally button groups under saved and restored page state. Order matters because db
' carries state from one call to the next: row brackets, saved page state, margins, created fields
' and a current position all shape what later calls produce. Two branches reach their steps
' through a loop that picks the next block from an integer state. One branch serves three adjacent
' codes and swaps in different lines at several points.
Imports PASS_2025.Enums

''' <summary>
''' Holds no fields of its own. All working state lives in the locals of BuildFormFields and in the
''' db value that the caller owns and passes in.
''' </summary>
Module FormBuilder

    ''' <summary>
    ''' All five parameters are ByRef, so the caption, count, reallocated array and any changes to
    ''' db are seen by the caller after return. If code matches no Case, nothing below runs and all
    ''' five come back exactly as passed. Every number used as an index, size or option comes from
    ''' ConstantTable2.ConstantHashValue, and every piece of text comes from StringTable.GetString.
    ''' The integer literals in those calls are lookup keys, so the real slot indexes and sizes are
    ''' whatever those tables return for them.
    ''' </summary>
    Sub BuildFormFields(ByRef code As Integer,
                  ByRef title As String,
                  ByRef colcount As Integer,
                  ByRef colinfo() As String,
                  ByRef db As PanelLayoutHelper.PanelState)
        ' head, second and third are text pieces shared between states of the stepped branch for
        ' the second code. They start as Nothing, and VB's & operator and String.Concat both treat
        ' Nothing as empty text. A join made before a piece is assigned therefore leaves that
        ' piece out instead of failing.
        Dim head As String = Nothing
        Dim second As String = Nothing
        Dim third As String = Nothing
        ' Filled field by field just before the layout call in the first branch. That branch is
        ' the only one that reads these values.
        Dim metrics As PanelLayoutHelper.LayoutMetrics
        ' Declared once for the whole call, so in the stepped branch Inset1 is set by one state
        ' and Inset3 by another. Both settings accumulate on this single value, and what
        ' LayoutGridC receives depends on which of those states have already run when it is
        ' called.
        Dim style As PanelLayoutHelper.StyleMetrics
        ' Kept apart from style so that the branch using it starts with fields that no other
        ' branch has touched. That branch sets both Inset1 and Inset3 before its layout call.
        Dim styleB As PanelLayoutHelper.StyleMetrics
        ' Used only by the branch that sets Inset1 alone before calling LayoutPanelA. Its other
        ' fields keep their initial values.
        Dim styleC As PanelLayoutHelper.StyleMetrics
        ' Reused by two join states in the stepped branch. Each state overwrites joined entirely
        ' before reading it, so nothing carries over from one join to the next.
        Dim joined As String
        ' fourth and fifth carry no initializer, so as String locals they start as Nothing, just
        ' like the pieces above.
        Dim fourth As String
        Dim fifth As String
        ' Sized and filled only in the three-code branch. Three of its slots are written with
        ' values that depend on the variant, and those slots are read back a few lines later as
        ' arguments to two button builders.
        Dim tofdbuggin() As Integer
        ' ri drives the loop of the second branch and zi drives the loop of the sixth branch. Each
        ' holds the value that the next loop pass XORs to select a block.
        Dim ri As Integer
        Dim zi As Integer

        ' The Case values are table lookups evaluated at run time, in order. VB runs the first
        ' Case that matches, so if two of these lookups ever returned the same number, the earlier
        ' branch would take that code and the later one would be unreachable.
        Select Case code

            ' First straight-line branch. It runs every step in source order and returns with Exit
            ' Sub. Its title key is shared with the three-code branch further down.
            Case ConstantTable2.ConstantHashValue(55)
                title = StringTable.GetString(3091044)
                colcount = ConstantTable2.ConstantHashValue(299)
                ' ReDim without Preserve allocates a fresh array, so whatever the caller passed in
                ' colinfo is discarded and every slot starts as Nothing. The upper bound is
                ' colcount, plus the table value for key 1, minus one. Every colinfo index used
                ' later in this branch must stay at or below that bound, or the assignment throws
                ' IndexOutOfRangeException.
                ReDim colinfo(colcount + ConstantTable2.ConstantHashValue(1) - 1)
                ' The last argument is a Boolean, made by testing whether the table value for key
                ' 1 is nonzero. The first two arguments differ from branch to branch, while the
                ' middle one, keyed 160, is the same in every SetPageVisibility call in this file.
                db.SetPageVisibility(ConstantTable2.ConstantHashValue(743), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The heading cell's text is built by db.TextString from a table string and an
                ' empty second argument, then passed to FormatCell. The resulting entry is stored
                ' in the slot keyed 1, the same slot used for the heading cell in the other
                ' branches.
                colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCell(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(3452), db.TextString(StringTable.GetString(3091124), ""))
                colinfo(ConstantTable2.ConstantHashValue(268)) = db.FormatPlain(StringTable.GetString(3091096))
                ' CType turns the looked-up integer into the _ButtonType enum from
                ' PASS_2025.Enums. .NET performs no check that the number names a defined member,
                ' so the table value alone decides which button kind db receives.
                colinfo(ConstantTable2.ConstantHashValue(7)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3091101), StringTable.GetString(3091080), ConstantTable2.ConstantHashValue(158))
                colinfo(ConstantTable2.ConstantHashValue(23)) = db.FormatPlain(StringTable.GetString(3091189))
                colinfo(ConstantTable2.ConstantHashValue(272)) = db.FormatPlain(StringTable.GetString(3091179))
                ' BuildRangeButton takes a _RangeType converted the same way, two table strings
                ' and two numbers. The last number differs between the two range buttons on this
                ' line and the next, even though their first numeric arguments are also different
                ' keys.
                colinfo(ConstantTable2.ConstantHashValue(24)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3091167), StringTable.GetString(3091158), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(5046))
                colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3091146), StringTable.GetString(3091142), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(5047))
                colinfo(ConstantTable2.ConstantHashValue(273)) = db.FormatPlain(StringTable.GetString(3089594))
                colinfo(ConstantTable2.ConstantHashValue(15)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(41), _RangeType), StringTable.GetString(3094325), StringTable.GetString(3093238), ConstantTable2.ConstantHashValue(806), ConstantTable2.ConstantHashValue(5048))
                colinfo(ConstantTable2.ConstantHashValue(299)) = db.FormatPlain(StringTable.GetString(3093263))
                colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(3082361), StringTable.GetString(3082434), ConstantTable2.ConstantHashValue(4458), ConstantTable2.ConstantHashValue(5049))
                ' The first of several BuildFullButtonBasic calls that pass the same converted
                ' _ButtonType. Only the two strings change between those calls.
                colinfo(ConstantTable2.ConstantHashValue(8)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3082436), StringTable.GetString(3082547))
                colinfo(ConstantTable2.ConstantHashValue(282)) = db.FormatPlain(StringTable.GetString(3105136))

                ' The tool-button builders take just an enum value or an index and no text, so
                ' their slots differ from the text-bearing entries around them only in what db
                ' returns.
                colinfo(ConstantTable2.ConstantHashValue(4)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(158), _RangeType), StringTable.GetString(3105132), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(4556), ConstantTable2.ConstantHashValue(4115))
                colinfo(ConstantTable2.ConstantHashValue(25)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3105092), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(805), ConstantTable2.ConstantHashValue(3419))
                colinfo(ConstantTable2.ConstantHashValue(158)) = db.FormatPlain(StringTable.GetString(3105176))

                colinfo(ConstantTable2.ConstantHashValue(84)) = db.BuildLabelPlain(StringTable.GetString(3105277))
                ' This call and the one two lines down pass the same table value to
                ' BuildToolButtonIndex but store the results in different slots. Each slot
                ' therefore receives its own call's return value.
                colinfo(ConstantTable2.ConstantHashValue(83)) = db.BuildToolButtonIndex(ConstantTable2.ConstantHashValue(3659))
                colinfo(ConstantTable2.ConstantHashValue(843)) = db.BuildLabelPlain(StringTable.GetString(3105665))
                colinfo(ConstantTable2.ConstantHashValue(984)) = db.BuildToolButtonIndex(ConstantTable2.ConstantHashValue(3659))
                colinfo(ConstantTable2.ConstantHashValue(659)) = db.BuildLabelPlain(StringTable.GetString(3111942))
                ' CreateField returns nothing here. Its effect lands on db and shapes the entries
                ' built after it, so moving this call would change which entries follow the new
                ' field.
                db.CreateField(ConstantTable2.ConstantHashValue(810), ConstantTable2.ConstantHashValue(137))

                colinfo(ConstantTable2.ConstantHashValue(287)) = db.FormatPlain(StringTable.GetString(3112091))
                colinfo(ConstantTable2.ConstantHashValue(80)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3112232), StringTable.GetString(3112212))
                db.CreateField(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                colinfo(ConstantTable2.ConstantHashValue(304)) = db.FormatPlain(StringTable.GetString(3112198))
                ' The two BuildLabelTextBasic calls share the middle argument keyed 1 and differ
                ' in text and in the last number.
                colinfo(ConstantTable2.ConstantHashValue(3)) = db.BuildLabelTextBasic(StringTable.GetString(3112291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                colinfo(ConstantTable2.ConstantHashValue(16)) = db.BuildLabelTextBasic(StringTable.GetString(3112279), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(305))
                ' The label is built for the table slot keyed 109, and that same slot is filled by
                ' BuildTable two lines down. If one of the two keys changes, the other must change
                ' with it or the label will refer to an empty slot.
                colinfo(ConstantTable2.ConstantHashValue(30)) = db.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                ' BeginRow and EndRow bracket the single BuildTable call. The same bracket appears
                ' around BuildTable in every branch.
                db.BeginRow()
                colinfo(ConstantTable2.ConstantHashValue(109)) = db.BuildTable()
                db.EndRow()
                ' Width, RightMargin and RowHeight are set from table keys that are reused as slot
                ' keys in footers later on. The values match only because the same lookup is used,
                ' not because the meanings are linked.
                metrics.Width = ConstantTable2.ConstantHashValue(420)
                metrics.RightMargin = ConstantTable2.ConstantHashValue(499)
                metrics.RowHeight = ConstantTable2.ConstantHashValue(816)
                ' The layout helper receives colinfo and db after the entries above have been
                ' built and before the labels below exist. It works only on the slots filled up to
                ' this point.
                PanelLayoutHelper.LayoutWithStyle(ConstantTable2.ConstantHashValue(7), metrics, colinfo, db)
                ' The same group of five calls appears in every branch: BuildLabelA, BuildLabelC,
                ' FormatDefault, BuildLabelB and a TextHeading call. Only the slot keys vary, so a
                ' change to the group has to be repeated in each branch.
                colinfo(ConstantTable2.ConstantHashValue(11)) = db.BuildLabelA()
                colinfo(ConstantTable2.ConstantHashValue(98)) = db.BuildLabelC()
                colinfo(ConstantTable2.ConstantHashValue(298)) = db.FormatDefault()
                colinfo(ConstantTable2.ConstantHashValue(27)) = db.BuildLabelB()
                colinfo(ConstantTable2.ConstantHashValue(136)) = db.TextHeadingC()

                ' In this file every MakeTitle call passes the same six numeric keys after its
                ' text. The matching MakeFooter calls pass the same keys except for the third one,
                ' keyed 219 instead of 211.
                colinfo(ConstantTable2.ConstantHashValue(65)) = db.MakeTitle(StringTable.GetString(3112375), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(120)) = db.MakeTitle(StringTable.GetString(3112358), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                colinfo(ConstantTable2.ConstantHashValue(307)) = db.FormatPlain(StringTable.GetString(3112349))
                ' BuildFullButtonHeight is called with the same arguments in most branches. Only
                ' its last number varies, and that number reappears as a field size in that
                ' branch's CreateField or SetMargins calls.
                colinfo(ConstantTable2.ConstantHashValue(48)) = db.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3112476), StringTable.GetString(3112459), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' The key 85 passed here is also passed to CreateField on the next line, and later
                ' names the colinfo slot filled after SavePage. Those three uses must agree.
                PanelLayoutHelper.LayoutGridB(ConstantTable2.ConstantHashValue(4563), colinfo, db, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(7))
                ' A CreateField with keys 218 and 85 followed by TextHeadingE appears right after
                ' the layout pass in every branch. It closes the table-and-title section before
                ' the footers begin.
                db.CreateField(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                colinfo(ConstantTable2.ConstantHashValue(64)) = db.TextHeadingE()
                ' The two SetMargins arguments reuse the pair of keys passed to CreateField
                ' earlier in this branch, so the margins here line up with the field made before
                ' the table.
                db.SetMargins(ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(206))
                ' This branch has two titles but only one footer, and the footer reuses the first
                ' title's string key.
                colinfo(ConstantTable2.ConstantHashValue(41)) = db.MakeFooter(StringTable.GetString(3112375), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                ' A FormatPlain with the same key comes just before SavePage in every branch. It
                ' marks the start of the button section that is built under the margins set right
                ' after the save.
                colinfo(ConstantTable2.ConstantHashValue(121)) = db.FormatPlain(StringTable.GetString(3112557))
                ' SavePage and RestorePage bracket the SetMargins call and the four buttons built
                ' under it. The buttons after RestorePage are laid out by LayoutColumns instead.
                db.SavePage()
                db.SetMargins(ConstantTable2.ConstantHashValue(472), ConstantTable2.ConstantHashValue(309))
                colinfo(ConstantTable2.ConstantHashValue(85)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3112797), StringTable.GetString(3112773))
                colinfo(ConstantTable2.ConstantHashValue(674)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3098664), StringTable.GetString(3121204))
                colinfo(ConstantTable2.ConstantHashValue(59)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121163), StringTable.GetString(3121337))
                colinfo(ConstantTable2.ConstantHashValue(58)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121310), StringTable.GetString(3121401))
                ' Restores what SavePage recorded, so the margins set above apply only to the four
                ' buttons between the two calls.
                db.RestorePage()
                ' Sets the column layout for the remaining buttons. The middle argument differs
                ' from branch to branch, while the first and last keys here match other branches.
                db.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(98), ConstantTable2.ConstantHashValue(309))
                colinfo(ConstantTable2.ConstantHashValue(115)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121386), StringTable.GetString(3091146))
                colinfo(ConstantTable2.ConstantHashValue(55)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121347), StringTable.GetString(3091167))
                colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121434), StringTable.GetString(3121429))
                colinfo(ConstantTable2.ConstantHashValue(56)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121411), StringTable.GetString(3121508))
                ' Select Case never falls through into the next Case, so this Exit Sub only skips
                ' the End Select. The effect is the same as reaching the end of the Sub normally.
                Exit Sub

            ' Stepped branch. Its blocks are not run in source order. A loop moves from block to
            ' block using the integer ri, so the order in which colinfo is built is set by the
            ' values that the blocks store into ri, not by how the blocks are laid out below.
            Case ConstantTable2.ConstantHashValue(527)
                title = StringTable.GetString(3121628)
                ' The starting state comes from Support.ValueSource.SeedKey. The first block that
                ' runs is the one whose label equals this seed XORed with the loop key.
                ri = Support.ValueSource.SeedKey(88)
                ' The Do has no condition. It ends only through the Exit Sub in the block labelled
                ' -161, so every path must eventually store a value that leads to that block.
                Do
                    ' Each pass XORs ri with the same key before the Select, so a block picks its
                    ' successor by storing the value that turns into the target label. To reach
                    ' label L, the stored value must be L Xor key, because (L Xor key) Xor key
                    ' equals L.
                    ri = ri Xor ConstantTable2.ConstantHashValue(636)
                    Select Case ri
                        ' Builds a set of buttons, a raw-format entry, a range button and an
                        ' indexed tool button. The straight-line branch for another code later in
                        ' this file makes matching calls with one numeric argument changed, so the
                        ' two may need the same edits.
                        Case -182
                            colinfo(ConstantTable2.ConstantHashValue(7)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121687), StringTable.GetString(3122105))
                            colinfo(ConstantTable2.ConstantHashValue(3)) = db.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3122173), "", ConstantTable2.ConstantHashValue(5052), ConstantTable2.ConstantHashValue(1105), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(953))
                            colinfo(ConstantTable2.ConstantHashValue(301)) = db.FormatRaw(StringTable.GetString(3128416))
                            colinfo(ConstantTable2.ConstantHashValue(15)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(659), _RangeType), StringTable.GetString(3128655), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(5053))
                            colinfo(ConstantTable2.ConstantHashValue(147)) = db.BuildToolButtonIndex(ConstantTable2.ConstantHashValue(65))
                            ' The successor of this block. The XOR at the top of the loop turns it
                            ' into the next label, so changing this literal reroutes the whole
                            ' build order from here on.
                            ri = -4
                        ' Allocates colinfo and sets its count. ReDim without Preserve discards
                        ' the array, so any slot written by a block that ran before this one is
                        ' lost. Any such earlier write would have gone into the caller's array
                        ' under that array's bounds.
                        Case -181
                            colcount = ConstantTable2.ConstantHashValue(253)
                            ReDim colinfo(colcount + ConstantTable2.ConstantHashValue(1) - 1)
                            db.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                            ' Sets the first two text pieces. The joins in later blocks read them,
                            ' unless the block labelled -164 or -176 overwrites head and second
                            ' before a join runs.
                            head = StringTable.GetString(3128757)
                            second = StringTable.GetString(3128929)
                            ri = -22
                        Case -180
                            ' Builds a label with a height, creates a field and builds a sized
                            ' button. Then it saves the page, which opens a bracket that a later
                            ' block is expected to close with RestorePage.
                            colinfo(ConstantTable2.ConstantHashValue(296)) = db.BuildLabelWithHeight(StringTable.GetString(3129017), ConstantTable2.ConstantHashValue(137))
                            db.CreateField(ConstantTable2.ConstantHashValue(169), ConstantTable2.ConstantHashValue(149))
                            colinfo(ConstantTable2.ConstantHashValue(297)) = db.FormatPlain(StringTable.GetString(3129067))
                            colinfo(ConstantTable2.ConstantHashValue(261)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3129151), StringTable.GetString(3129094), ConstantTable2.ConstantHashValue(1309))
                            db.SavePage()
                            ' This successor comes from TrialBoundsThree.GetCaseValue instead of a
                            ' literal. The next block is therefore whatever that call's result
                            ' turns into after the XOR, and if it matches no label, Case Else
                            ' reseeds the state.
                            ri = TrialBoundsThree.GetCaseValue(97)
                        Case -179
                            ' Builds entries that the straight-line branch for another code also
                            ' builds in the same order, between its SavePage and RestorePage.
                            colinfo(ConstantTable2.ConstantHashValue(274)) = db.FormatRaw(StringTable.GetString(3128225))
                            colinfo(ConstantTable2.ConstantHashValue(86)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                            colinfo(ConstantTable2.ConstantHashValue(233)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3128206), StringTable.GetString(3128315))
                            colinfo(ConstantTable2.ConstantHashValue(42)) = db.FormatRaw(StringTable.GetString(3128283))
                            colinfo(ConstantTable2.ConstantHashValue(50)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3128271), StringTable.GetString(3126272))
                            ri = -27
                        Case -178
                            ' fourth is assigned here and read in the join below. The block
                            ' labelled -169 overwrites it with a different table string for its
                            ' own join.
                            fourth = StringTable.GetString(3126369)
                            ' The array's upper bound is the table value for key 6 minus one.
                            ' Slots not written below stay Nothing and add nothing to
                            ' String.Concat.
                            Dim parts(ConstantTable2.ConstantHashValue(6) - 1) As String
                            ' The writes alternate text pieces with the same separator string, key
                            ' 3126357, so the joined text reads piece, separator, piece, separator
                            ' and so on. Because the slot keys come from the table, the actual
                            ' order in the array follows their looked-up values.
                            parts(ConstantTable2.ConstantHashValue(0)) = head
                            parts(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3126357)
                            parts(ConstantTable2.ConstantHashValue(2)) = second
                            parts(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3126357)
                            parts(ConstantTable2.ConstantHashValue(7)) = third
                            parts(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3126357)
                            parts(ConstantTable2.ConstantHashValue(8)) = fourth
                            ' String.Concat joins the array's elements in index order and treats
                            ' Nothing as empty, so unset pieces or slots simply drop out of the
                            ' result.
                            joined = String.Concat(parts)
                            ' The joined text is appended to another table string, and the
                            ' combined string becomes the second text argument of a sized button.
                            colinfo(ConstantTable2.ConstantHashValue(581)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3126359), StringTable.GetString(3126617) & joined, ConstantTable2.ConstantHashValue(264))
                            ' This range button and the one below share the enum, the second
                            ' string and the first number, and differ only in their first string
                            ' and last number.
                            colinfo(ConstantTable2.ConstantHashValue(558)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3126810), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(641))
                            colinfo(ConstantTable2.ConstantHashValue(577)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3113367), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            ri = -32
                        Case -177
                            ' Builds five plain buttons. The slots keyed 115 and 57 are also used
                            ' for plain buttons in the other branches.
                            colinfo(ConstantTable2.ConstantHashValue(59)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3113435), StringTable.GetString(3142209))
                            colinfo(ConstantTable2.ConstantHashValue(563)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3142304), StringTable.GetString(3142365))
                            colinfo(ConstantTable2.ConstantHashValue(658)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3142457), StringTable.GetString(3132170))
                            colinfo(ConstantTable2.ConstantHashValue(115)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121347), StringTable.GetString(3091167))
                            colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3132336), StringTable.GetString(3091146))
                            ri = -17
                        Case -176
                            ' Builds four range buttons and then replaces head. Any join that runs
                            ' after this block uses the new head value, not the one set by the
                            ' block labelled -181.
                            colinfo(ConstantTable2.ConstantHashValue(13)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3142209), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            colinfo(ConstantTable2.ConstantHashValue(745)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3142365), StringTable.GetString(3130423), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(646))
                            colinfo(ConstantTable2.ConstantHashValue(736)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(3130411), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(672))
                            colinfo(ConstantTable2.ConstantHashValue(691)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3130585), StringTable.GetString(3130573), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(650))
                            head = StringTable.GetString(3130560)
                            ri = -25
                        Case -175
                            ' The fixed group of five label calls. For this code its slot keys
                            ' differ from those in the first branch.
                            colinfo(ConstantTable2.ConstantHashValue(106)) = db.BuildLabelA()
                            colinfo(ConstantTable2.ConstantHashValue(98)) = db.BuildLabelC()
                            colinfo(ConstantTable2.ConstantHashValue(253)) = db.FormatDefault()
                            colinfo(ConstantTable2.ConstantHashValue(191)) = db.BuildLabelB()
                            colinfo(ConstantTable2.ConstantHashValue(136)) = db.TextHeadingC()
                            ri = -29
                        Case -174
                            ' Label and table for the slot keyed 271 are built inside a row
                            ' bracket, then LayoutDefault runs. LayoutDefault sees only the slots
                            ' that earlier blocks have already filled.
                            colinfo(ConstantTable2.ConstantHashValue(30)) = db.BuildLabelForIndex(ConstantTable2.ConstantHashValue(271))
                            db.BeginRow()
                            colinfo(ConstantTable2.ConstantHashValue(271)) = db.BuildTable()
                            db.EndRow()
                            ' LayoutDefault's first argument is key 1 here and in one
                            ' straight-line branch, and key 0 in the other two branches that call
                            ' it.
                            PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), colinfo, db)
                            ri = -31
                        Case -173
                            ' Builds five titles from table strings. The footers built in the
                            ' block labelled -163 reuse several of the same string keys.
                            colinfo(ConstantTable2.ConstantHashValue(398)) = db.MakeTitle(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(572)) = db.MakeTitle(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(117)) = db.MakeTitle(StringTable.GetString(3130784), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(636)) = db.MakeTitle(StringTable.GetString(3131230), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(739)) = db.MakeTitle(StringTable.GetString(3131217), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ri = -23
                        Case -172
                            ' Starts the saved-page button section: SavePage, then SetMargins with
                            ' keys 89 and 309, then two plain buttons.
                            colinfo(ConstantTable2.ConstantHashValue(121)) = db.FormatPlain(StringTable.GetString(3112557))
                            db.SavePage()
                            ' The second margin argument, keyed 309, is the same one passed to
                            ' SetMargins after each SavePage in this file. Only the first argument
                            ' changes from branch to branch.
                            db.SetMargins(ConstantTable2.ConstantHashValue(89), ConstantTable2.ConstantHashValue(309))
                            colinfo(ConstantTable2.ConstantHashValue(194)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3131368), StringTable.GetString(3131364))
                            colinfo(ConstantTable2.ConstantHashValue(58)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3131367), StringTable.GetString(3113367))
                            ri = -1
                        Case -171
                            ' Closes a SavePage bracket with RestorePage after one sized button.
                            ' The entries built after the restore use the page state that was
                            ' saved.
                            colinfo(ConstantTable2.ConstantHashValue(730)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3129404), StringTable.GetString(3129435), ConstantTable2.ConstantHashValue(245))
                            db.RestorePage()
                            colinfo(ConstantTable2.ConstantHashValue(750)) = db.FormatRaw(StringTable.GetString(3129408))
                            colinfo(ConstantTable2.ConstantHashValue(299)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ToolButton))
                            colinfo(ConstantTable2.ConstantHashValue(62)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3129538), StringTable.GetString(3129691), ConstantTable2.ConstantHashValue(1309))
                            ri = -24
                        Case -170
                            ' Only Inset3 is set here. Inset1 of the same shared style is set in
                            ' the block labelled -167, so LayoutGridC sees it only if that block
                            ' has already run.
                            style.Inset3 = ConstantTable2.ConstantHashValue(180)
                            ' The key 85 passed to LayoutGridC matches the CreateField on the next
                            ' line and the slot filled by the block labelled -161.
                            PanelLayoutHelper.LayoutGridC(ConstantTable2.ConstantHashValue(5054), style, colinfo, db, ConstantTable2.ConstantHashValue(85), ConstantTable2.ConstantHashValue(1))
                            db.CreateField(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                            colinfo(ConstantTable2.ConstantHashValue(64)) = db.TextHeadingE()
                            db.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(206))
                            ri = -19
                        Case -169
                            ' Sets three pieces and builds a second join with the same layout as
                            ' the earlier one. head comes first, then third, fourth and fifth,
                            ' with the shared separator between them.
                            third = StringTable.GetString(3129790)
                            fourth = StringTable.GetString(3161168)
                            fifth = StringTable.GetString(3161167)
                            ' Same shape as parts above. It is sized from key 6 and filled at the
                            ' same seven slot keys.
                            Dim parts2(ConstantTable2.ConstantHashValue(6) - 1) As String
                            parts2(ConstantTable2.ConstantHashValue(0)) = head
                            parts2(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(3126357)
                            parts2(ConstantTable2.ConstantHashValue(2)) = third
                            parts2(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3126357)
                            parts2(ConstantTable2.ConstantHashValue(7)) = fourth
                            parts2(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(3126357)
                            parts2(ConstantTable2.ConstantHashValue(8)) = fifth
                            joined = String.Concat(parts2)
                            ' The result goes into a different slot than the first join, under a
                            ' different leading string, with the same trailing size key.
                            colinfo(ConstantTable2.ConstantHashValue(539)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3161278), StringTable.GetString(3126617) & joined, ConstantTable2.ConstantHashValue(264))
                            ri = -18
                        Case -168
                            ' Creates a field keyed 116 and 206, then builds three text labels.
                            ' The last two of those labels share the size key 2038.
                            db.CreateField(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(206))
                            colinfo(ConstantTable2.ConstantHashValue(304)) = db.FormatPlain(StringTable.GetString(3112198))
                            colinfo(ConstantTable2.ConstantHashValue(681)) = db.BuildLabelTextBasic(StringTable.GetString(3112291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            colinfo(ConstantTable2.ConstantHashValue(731)) = db.BuildLabelTextBasic(StringTable.GetString(3161258), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                            colinfo(ConstantTable2.ConstantHashValue(633)) = db.BuildLabelTextBasic(StringTable.GetString(3161244), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                            ri = -30
                        Case -167
                            ' Builds two titles, the plain entry and the height button, then sets
                            ' Inset1 on the shared style for the later LayoutGridC call.
                            colinfo(ConstantTable2.ConstantHashValue(1549)) = db.MakeTitle(StringTable.GetString(3161335), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(2352)) = db.MakeTitle(StringTable.GetString(3161304), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(307)) = db.FormatPlain(StringTable.GetString(3112349))
                            colinfo(ConstantTable2.ConstantHashValue(236)) = db.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3112476), StringTable.GetString(3112459), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(203))
                            style.Inset1 = ConstantTable2.ConstantHashValue(637)
                            ri = -26
                        Case -166
                            ' A shorter join: head, the separator and second, using & instead of
                            ' an array. It takes whichever values of head and second were stored
                            ' last.
                            joined = head & StringTable.GetString(3126357) & second
                            ' The heading cell. The joined text passes through db.TextString
                            ' before FormatCellWithValue, the same pattern used in the first
                            ' branch.
                            colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5050), db.TextString(joined, ""), ConstantTable2.ConstantHashValue(137))
                            colinfo(ConstantTable2.ConstantHashValue(23)) = db.FormatPlain(StringTable.GetString(3091189))
                            colinfo(ConstantTable2.ConstantHashValue(272)) = db.FormatPlain(StringTable.GetString(3091179))
                            colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3091167), StringTable.GetString(3091158), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(5051))
                            ri = -20
                        Case -165
                            ' These five calls match lines in the straight-line branch for another
                            ' code exactly, including their slot keys.
                            colinfo(ConstantTable2.ConstantHashValue(43)) = db.FormatRaw(StringTable.GetString(3161407))
                            colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3161373), StringTable.GetString(3161422), ConstantTable2.ConstantHashValue(206))
                            colinfo(ConstantTable2.ConstantHashValue(518)) = db.FormatRaw(StringTable.GetString(3159231))
                            colinfo(ConstantTable2.ConstantHashValue(287)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ToolButton))
                            colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3159304), StringTable.GetString(3159399), ConstantTable2.ConstantHashValue(265))
                            ri = -6
                        Case -164
                            ' Builds a range button and a plain entry, then replaces head, second
                            ' and third. That changes the text of any join run after this block.
                            colinfo(ConstantTable2.ConstantHashValue(8)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3091146), StringTable.GetString(3091142), ConstantTable2.ConstantHashValue(79), ConstantTable2.ConstantHashValue(1982))
                            colinfo(ConstantTable2.ConstantHashValue(21)) = db.FormatPlain(StringTable.GetString(3089594))
                            head = StringTable.GetString(3159439)
                            second = StringTable.GetString(3148836)
                            third = StringTable.GetString(3148810)
                            ri = -2
                        Case -163
                            ' Builds five footers. Four of them reuse string keys from the titles
                            ' built in the block labelled -173, and the fifth uses its own key.
                            colinfo(ConstantTable2.ConstantHashValue(41)) = db.MakeFooter(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(579)) = db.MakeFooter(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(571)) = db.MakeFooter(StringTable.GetString(3131230), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(2356)) = db.MakeFooter(StringTable.GetString(3131217), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(945)) = db.MakeFooter(StringTable.GetString(3150044), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ri = -28
                        Case -162
                            ' Four range buttons. They share a _RangeType key with the buttons in
                            ' the -178 and -176 blocks, but are stored in different slots.
                            colinfo(ConstantTable2.ConstantHashValue(765)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3113367), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(670))
                            colinfo(ConstantTable2.ConstantHashValue(538)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(458), _RangeType), StringTable.GetString(3142209), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(330), ConstantTable2.ConstantHashValue(671))
                            colinfo(ConstantTable2.ConstantHashValue(540)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(644), _RangeType), StringTable.GetString(3142365), StringTable.GetString(3130423), ConstantTable2.ConstantHashValue(645), ConstantTable2.ConstantHashValue(651))
                            colinfo(ConstantTable2.ConstantHashValue(734)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(648), _RangeType), StringTable.GetString(3130585), StringTable.GetString(3130573), ConstantTable2.ConstantHashValue(649), ConstantTable2.ConstantHashValue(652))
                            colinfo(ConstantTable2.ConstantHashValue(268)) = db.FormatPlain(StringTable.GetString(3105136))
                            ri = -21
                        Case -161
                            ' The final block. It fills the slot keyed 85 and leaves through Exit
                            ' Sub, which is the only way out of this loop.
                            colinfo(ConstantTable2.ConstantHashValue(85)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3150094), StringTable.GetString(3131230))
                            Exit Sub
                        Case Else
                            ' Any state value that matches no label restarts the loop from the
                            ' seed, so the next pass runs the same first block again.
                            ri = Support.ValueSource.SeedKey(88)
                    End Select
                Loop

            ' Straight-line branch with three titles and three matching footers. The LayoutPanel
            ' call here takes no style value.
            Case ConstantTable2.ConstantHashValue(1542)
                title = StringTable.GetString(3171464)
                colcount = ConstantTable2.ConstantHashValue(287)
                ReDim colinfo(colcount + ConstantTable2.ConstantHashValue(1) - 1)
                db.SetPageVisibility(ConstantTable2.ConstantHashValue(1327), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' FormatCellWithValue's last argument, keyed 116, differs from the one used in the
                ' stepped branch's heading cell.
                colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCellWithValue(ConstantTable2.ConstantHashValue(8), ConstantTable2.ConstantHashValue(3339), db.TextString(StringTable.GetString(3307917), ""), ConstantTable2.ConstantHashValue(116))
                colinfo(ConstantTable2.ConstantHashValue(295)) = db.FormatPlain(StringTable.GetString(3091096))
                colinfo(ConstantTable2.ConstantHashValue(15)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3307991), StringTable.GetString(3195921), ConstantTable2.ConstantHashValue(158))
                colinfo(ConstantTable2.ConstantHashValue(23)) = db.FormatPlain(StringTable.GetString(3091189))
                colinfo(ConstantTable2.ConstantHashValue(21)) = db.FormatPlain(StringTable.GetString(3308088))
                colinfo(ConstantTable2.ConstantHashValue(272)) = db.FormatPlain(StringTable.GetString(3091179))
                colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3091167), StringTable.GetString(3206302), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(3124))
                colinfo(ConstantTable2.ConstantHashValue(8)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3091146), StringTable.GetString(3091142), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                colinfo(ConstantTable2.ConstantHashValue(273)) = db.FormatPlain(StringTable.GetString(3089594))
                colinfo(ConstantTable2.ConstantHashValue(7)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(3094325), StringTable.GetString(3308210), ConstantTable2.ConstantHashValue(3361), ConstantTable2.ConstantHashValue(3125))
                colinfo(ConstantTable2.ConstantHashValue(24)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(3308172), StringTable.GetString(3186287), ConstantTable2.ConstantHashValue(3362), ConstantTable2.ConstantHashValue(5090))
                colinfo(ConstantTable2.ConstantHashValue(282)) = db.FormatPlain(StringTable.GetString(3105136))
                colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3308248), StringTable.GetString(3308230), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(4970))
                colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3308344), StringTable.GetString(3268329), ConstantTable2.ConstantHashValue(471), ConstantTable2.ConstantHashValue(5091))
                ' Creates a field with keys 141 and 206. The same pair is later passed to
                ' SetMargins after the TextHeadingE call.
                db.CreateField(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                colinfo(ConstantTable2.ConstantHashValue(304)) = db.FormatPlain(StringTable.GetString(3112198))
                colinfo(ConstantTable2.ConstantHashValue(3)) = db.BuildLabelTextBasic(StringTable.GetString(3112291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                colinfo(ConstantTable2.ConstantHashValue(30)) = db.BuildLabelForIndex(ConstantTable2.ConstantHashValue(109))
                db.BeginRow()
                colinfo(ConstantTable2.ConstantHashValue(109)) = db.BuildTable()
                db.EndRow()
                ' LayoutDefault gets key 0 here, which differs from the key 1 used in the stepped
                ' branch and the 953 branch.
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), colinfo, db)
                colinfo(ConstantTable2.ConstantHashValue(11)) = db.BuildLabelA()
                colinfo(ConstantTable2.ConstantHashValue(98)) = db.BuildLabelC()
                colinfo(ConstantTable2.ConstantHashValue(287)) = db.FormatDefault()
                colinfo(ConstantTable2.ConstantHashValue(27)) = db.BuildLabelB()
                colinfo(ConstantTable2.ConstantHashValue(136)) = db.TextHeadingC()
                colinfo(ConstantTable2.ConstantHashValue(65)) = db.MakeTitle(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(107)) = db.MakeTitle(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(120)) = db.MakeTitle(StringTable.GetString(3308442), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(307)) = db.FormatPlain(StringTable.GetString(3112349))
                colinfo(ConstantTable2.ConstantHashValue(48)) = db.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3112476), StringTable.GetString(3112459), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel runs after the three titles and the height button are built. The key
                ' 85 again ties it to the following CreateField and to the slot filled after
                ' SavePage.
                PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(3337), colinfo, db, ConstantTable2.ConstantHashValue(85))
                db.CreateField(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                colinfo(ConstantTable2.ConstantHashValue(64)) = db.TextHeadingE()
                db.SetMargins(ConstantTable2.ConstantHashValue(141), ConstantTable2.ConstantHashValue(206))
                ' The three footers reuse the three title strings in the same order.
                colinfo(ConstantTable2.ConstantHashValue(41)) = db.MakeFooter(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(112)) = db.MakeFooter(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(10)) = db.MakeFooter(StringTable.GetString(3308442), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(121)) = db.FormatPlain(StringTable.GetString(3112557))
                ' Starts the saved-page section. SetMargins here uses key 173 with the shared key
                ' 309.
                db.SavePage()
                db.SetMargins(ConstantTable2.ConstantHashValue(173), ConstantTable2.ConstantHashValue(309))
                colinfo(ConstantTable2.ConstantHashValue(85)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3306625), StringTable.GetString(3112773))
                colinfo(ConstantTable2.ConstantHashValue(115)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3306769), StringTable.GetString(3094325))
                colinfo(ConstantTable2.ConstantHashValue(54)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3306836), StringTable.GetString(3299398))
                colinfo(ConstantTable2.ConstantHashValue(58)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3187001), StringTable.GetString(3091146))
                db.RestorePage()
                ' The middle argument matches the one passed to CreateField and SetMargins earlier
                ' in this branch.
                db.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                colinfo(ConstantTable2.ConstantHashValue(55)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121347), StringTable.GetString(3091167))
                colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3299551), StringTable.GetString(3299640))
                colinfo(ConstantTable2.ConstantHashValue(56)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3299618), StringTable.GetString(3299594))
                ' Ends the Sub after the last button, with the same effect as reaching End Select.
                Exit Sub

            ' Straight-line branch with four titles and four matching footers. It also uses
            ' BuildRangeLabel, which takes three strings where BuildRangeButton takes two.
            Case ConstantTable2.ConstantHashValue(953)
                title = StringTable.GetString(3171464)
                colcount = ConstantTable2.ConstantHashValue(274)
                ReDim colinfo(colcount + ConstantTable2.ConstantHashValue(1) - 1)
                db.SetPageVisibility(ConstantTable2.ConstantHashValue(350), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Heading cell built with FormatCellWithValue, using its own table string and size
                ' key.
                colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCellWithValue(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(3280), db.TextString(StringTable.GetString(3299709), ""), ConstantTable2.ConstantHashValue(61))
                colinfo(ConstantTable2.ConstantHashValue(295)) = db.FormatPlain(StringTable.GetString(3091096))
                colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3299757), StringTable.GetString(3195921), ConstantTable2.ConstantHashValue(316))
                colinfo(ConstantTable2.ConstantHashValue(23)) = db.FormatPlain(StringTable.GetString(3091189))
                colinfo(ConstantTable2.ConstantHashValue(21)) = db.FormatPlain(StringTable.GetString(3308088))
                colinfo(ConstantTable2.ConstantHashValue(272)) = db.FormatPlain(StringTable.GetString(3091179))
                colinfo(ConstantTable2.ConstantHashValue(4)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3091167), StringTable.GetString(3206302), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                colinfo(ConstantTable2.ConstantHashValue(25)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3091146), StringTable.GetString(3091142), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                colinfo(ConstantTable2.ConstantHashValue(273)) = db.FormatPlain(StringTable.GetString(3089594))
                colinfo(ConstantTable2.ConstantHashValue(297)) = db.FormatRaw(StringTable.GetString(3299886))
                colinfo(ConstantTable2.ConstantHashValue(8)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(30), _RangeType), StringTable.GetString(3299876), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(3180), ConstantTable2.ConstantHashValue(5092))
                colinfo(ConstantTable2.ConstantHashValue(15)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(120), _RangeType), StringTable.GetString(3299855), StringTable.GetString(3186287), ConstantTable2.ConstantHashValue(3362), ConstantTable2.ConstantHashValue(5093))
                colinfo(ConstantTable2.ConstantHashValue(298)) = db.FormatRaw(StringTable.GetString(3299940))
                ' BuildRangeLabel's last argument is key 1 on this line and the next, and key 2
                ' further down.
                colinfo(ConstantTable2.ConstantHashValue(31)) = db.BuildRangeLabel(CType(ConstantTable2.ConstantHashValue(86), _RangeType), StringTable.GetString(3300003), StringTable.GetString(3300078), StringTable.GetString(3300041), ConstantTable2.ConstantHashValue(1))
                colinfo(ConstantTable2.ConstantHashValue(3)) = db.BuildRangeLabel(CType(ConstantTable2.ConstantHashValue(87), _RangeType), StringTable.GetString(3300130), StringTable.GetString(3300184), StringTable.GetString(3184984), ConstantTable2.ConstantHashValue(1))
                colinfo(ConstantTable2.ConstantHashValue(282)) = db.FormatPlain(StringTable.GetString(3105136))
                colinfo(ConstantTable2.ConstantHashValue(299)) = db.FormatRaw(StringTable.GetString(3300269))
                colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3300229), StringTable.GetString(3308230), ConstantTable2.ConstantHashValue(541), ConstantTable2.ConstantHashValue(5094))
                colinfo(ConstantTable2.ConstantHashValue(180)) = db.FormatRaw(StringTable.GetString(3298306))
                colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildRangeLabel(CType(ConstantTable2.ConstantHashValue(27), _RangeType), StringTable.GetString(3298391), StringTable.GetString(3298464), StringTable.GetString(3298439), ConstantTable2.ConstantHashValue(2))
                colinfo(ConstantTable2.ConstantHashValue(7)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3298556), StringTable.GetString(3268329), ConstantTable2.ConstantHashValue(1636), ConstantTable2.ConstantHashValue(4404))
                colinfo(ConstantTable2.ConstantHashValue(274)) = db.FormatRaw(StringTable.GetString(3128283))
                colinfo(ConstantTable2.ConstantHashValue(24)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(101), _RangeType), StringTable.GetString(3323967), StringTable.GetString(3308230), ConstantTable2.ConstantHashValue(1639), ConstantTable2.ConstantHashValue(5095))
                ' Field created with keys 339 and 206. The same pair returns as the SetMargins
                ' arguments after TextHeadingE.
                db.CreateField(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(206))
                colinfo(ConstantTable2.ConstantHashValue(304)) = db.FormatPlain(StringTable.GetString(3112198))
                colinfo(ConstantTable2.ConstantHashValue(173)) = db.BuildLabelTextBasic(StringTable.GetString(3112291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' The label and table share the slot key 16 here. Other branches use 109 or 271
                ' for the same pair of calls.
                colinfo(ConstantTable2.ConstantHashValue(30)) = db.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                db.BeginRow()
                colinfo(ConstantTable2.ConstantHashValue(16)) = db.BuildTable()
                db.EndRow()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(1), colinfo, db)
                colinfo(ConstantTable2.ConstantHashValue(208)) = db.BuildLabelA()
                colinfo(ConstantTable2.ConstantHashValue(98)) = db.BuildLabelC()
                colinfo(ConstantTable2.ConstantHashValue(296)) = db.FormatDefault()
                colinfo(ConstantTable2.ConstantHashValue(27)) = db.BuildLabelB()
                colinfo(ConstantTable2.ConstantHashValue(136)) = db.TextHeadingC()
                colinfo(ConstantTable2.ConstantHashValue(65)) = db.MakeTitle(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(107)) = db.MakeTitle(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(120)) = db.MakeTitle(StringTable.GetString(3324166), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(9)) = db.MakeTitle(StringTable.GetString(3324252), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(307)) = db.FormatPlain(StringTable.GetString(3112349))
                colinfo(ConstantTable2.ConstantHashValue(48)) = db.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3112476), StringTable.GetString(3112459), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' Only Inset1 is set on styleC before LayoutPanelA reads it.
                styleC.Inset1 = ConstantTable2.ConstantHashValue(17)
                ' The same layout helper as the 294 branch, but given a style with only one field
                ' set and a different first key.
                PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(3203), styleC, colinfo, db, ConstantTable2.ConstantHashValue(85))
                db.CreateField(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                colinfo(ConstantTable2.ConstantHashValue(64)) = db.TextHeadingE()
                db.SetMargins(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(206))
                colinfo(ConstantTable2.ConstantHashValue(41)) = db.MakeFooter(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(112)) = db.MakeFooter(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(10)) = db.MakeFooter(StringTable.GetString(3324166), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(113)) = db.MakeFooter(StringTable.GetString(3324252), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(121)) = db.FormatPlain(StringTable.GetString(3112557))
                ' Starts the saved-page section with margins keyed 149 and 309.
                db.SavePage()
                db.SetMargins(ConstantTable2.ConstantHashValue(149), ConstantTable2.ConstantHashValue(309))
                colinfo(ConstantTable2.ConstantHashValue(59)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3324464), StringTable.GetString(3323815))
                colinfo(ConstantTable2.ConstantHashValue(58)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3186947), StringTable.GetString(3323789))
                colinfo(ConstantTable2.ConstantHashValue(115)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3187001), StringTable.GetString(3091146))
                colinfo(ConstantTable2.ConstantHashValue(55)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121347), StringTable.GetString(3091167))
                db.RestorePage()
                ' The middle argument, keyed 170, is not reused elsewhere in this branch.
                db.LayoutColumns(ConstantTable2.ConstantHashValue(264), ConstantTable2.ConstantHashValue(170), ConstantTable2.ConstantHashValue(309))
                colinfo(ConstantTable2.ConstantHashValue(85)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3323848), StringTable.GetString(3299594))
                colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3321922), StringTable.GetString(3322050))
                colinfo(ConstantTable2.ConstantHashValue(56)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3322169), StringTable.GetString(3322145))
                ' No Exit Sub follows. Reaching End Select ends the Sub the same way the Exit Sub
                ' does in the other branches.
                colinfo(ConstantTable2.ConstantHashValue(329)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3322136), StringTable.GetString(3324252))

            ' Straight-line branch sharing its title key with the stepped branch. Many of its
            ' calls match that branch's blocks with the same slot keys, so edits to one may need
            ' mirroring in the other.
            Case ConstantTable2.ConstantHashValue(294)
                title = StringTable.GetString(3121628)
                colcount = ConstantTable2.ConstantHashValue(750)
                ReDim colinfo(colcount + ConstantTable2.ConstantHashValue(1) - 1)
                db.SetPageVisibility(ConstantTable2.ConstantHashValue(708), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(1) <> 0)
                ' Heading cell built from a fixed table string. The stepped branch builds its
                ' heading cell from joined text pieces instead.
                colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCellWithValue(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5050), db.TextString(StringTable.GetString(3150178), ""), ConstantTable2.ConstantHashValue(137))
                colinfo(ConstantTable2.ConstantHashValue(23)) = db.FormatPlain(StringTable.GetString(3091189))
                colinfo(ConstantTable2.ConstantHashValue(272)) = db.FormatPlain(StringTable.GetString(3091179))
                colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3091167), StringTable.GetString(3091158), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(5051))
                colinfo(ConstantTable2.ConstantHashValue(8)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3091146), StringTable.GetString(3091142), ConstantTable2.ConstantHashValue(79), ConstantTable2.ConstantHashValue(1982))
                colinfo(ConstantTable2.ConstantHashValue(21)) = db.FormatPlain(StringTable.GetString(3089594))
                colinfo(ConstantTable2.ConstantHashValue(24)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(88), _RangeType), StringTable.GetString(3150151), StringTable.GetString(3150335), ConstantTable2.ConstantHashValue(274), ConstantTable2.ConstantHashValue(2947))
                colinfo(ConstantTable2.ConstantHashValue(268)) = db.FormatPlain(StringTable.GetString(3105136))
                colinfo(ConstantTable2.ConstantHashValue(43)) = db.FormatRaw(StringTable.GetString(3161407))
                colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3161373), StringTable.GetString(3161422), ConstantTable2.ConstantHashValue(206))
                colinfo(ConstantTable2.ConstantHashValue(518)) = db.FormatRaw(StringTable.GetString(3159231))
                colinfo(ConstantTable2.ConstantHashValue(287)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ToolButton))
                colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3150514), StringTable.GetString(3159399), ConstantTable2.ConstantHashValue(265))
                colinfo(ConstantTable2.ConstantHashValue(7)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3150470), StringTable.GetString(3122105))
                ' The empty string is passed as the second text argument. The stepped branch's
                ' equivalent call differs only in the number keyed 5055 versus 5052.
                colinfo(ConstantTable2.ConstantHashValue(3)) = db.BuildSpacedButtonSimple(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3122173), "", ConstantTable2.ConstantHashValue(5055), ConstantTable2.ConstantHashValue(1105), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(953))
                colinfo(ConstantTable2.ConstantHashValue(301)) = db.FormatRaw(StringTable.GetString(3128416))
                colinfo(ConstantTable2.ConstantHashValue(15)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(659), _RangeType), StringTable.GetString(3128655), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(980), ConstantTable2.ConstantHashValue(5053))
                colinfo(ConstantTable2.ConstantHashValue(147)) = db.BuildToolButtonIndex(ConstantTable2.ConstantHashValue(65))
                colinfo(ConstantTable2.ConstantHashValue(296)) = db.BuildLabelWithHeight(StringTable.GetString(3129017), ConstantTable2.ConstantHashValue(137))
                db.CreateField(ConstantTable2.ConstantHashValue(169), ConstantTable2.ConstantHashValue(149))
                colinfo(ConstantTable2.ConstantHashValue(297)) = db.FormatPlain(StringTable.GetString(3129067))
                colinfo(ConstantTable2.ConstantHashValue(261)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(213), _ButtonType), StringTable.GetString(3129151), StringTable.GetString(3129094), ConstantTable2.ConstantHashValue(1309))
                ' A SavePage and RestorePage bracket around a run of entries that the stepped
                ' branch also builds in its -179 and -171 blocks.
                db.SavePage()
                colinfo(ConstantTable2.ConstantHashValue(274)) = db.FormatRaw(StringTable.GetString(3128225))
                colinfo(ConstantTable2.ConstantHashValue(86)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                colinfo(ConstantTable2.ConstantHashValue(233)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3128206), StringTable.GetString(3128315))
                colinfo(ConstantTable2.ConstantHashValue(42)) = db.FormatRaw(StringTable.GetString(3128283))
                colinfo(ConstantTable2.ConstantHashValue(50)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3128271), StringTable.GetString(3126272))
                colinfo(ConstantTable2.ConstantHashValue(730)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3129404), StringTable.GetString(3129435), ConstantTable2.ConstantHashValue(245))
                db.RestorePage()
                colinfo(ConstantTable2.ConstantHashValue(750)) = db.FormatRaw(StringTable.GetString(3129408))
                colinfo(ConstantTable2.ConstantHashValue(299)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ToolButton))
                colinfo(ConstantTable2.ConstantHashValue(62)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3129538), StringTable.GetString(3129691), ConstantTable2.ConstantHashValue(1309))
                db.CreateField(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(206))
                colinfo(ConstantTable2.ConstantHashValue(304)) = db.FormatPlain(StringTable.GetString(3112198))
                ' BuildLabelTextSimple takes a fourth string argument. The stepped branch builds
                ' this slot with BuildLabelTextBasic instead.
                colinfo(ConstantTable2.ConstantHashValue(681)) = db.BuildLabelTextSimple(StringTable.GetString(3150764), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038), StringTable.GetString(3150724))
                colinfo(ConstantTable2.ConstantHashValue(731)) = db.BuildLabelTextBasic(StringTable.GetString(3161258), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                colinfo(ConstantTable2.ConstantHashValue(633)) = db.BuildLabelTextBasic(StringTable.GetString(3161244), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2038))
                colinfo(ConstantTable2.ConstantHashValue(30)) = db.BuildLabelForIndex(ConstantTable2.ConstantHashValue(271))
                db.BeginRow()
                colinfo(ConstantTable2.ConstantHashValue(271)) = db.BuildTable()
                db.EndRow()
                PanelLayoutHelper.LayoutDefault(ConstantTable2.ConstantHashValue(0), colinfo, db)
                colinfo(ConstantTable2.ConstantHashValue(106)) = db.BuildLabelA()
                colinfo(ConstantTable2.ConstantHashValue(98)) = db.BuildLabelC()
                colinfo(ConstantTable2.ConstantHashValue(298)) = db.FormatDefault()
                colinfo(ConstantTable2.ConstantHashValue(191)) = db.BuildLabelB()
                colinfo(ConstantTable2.ConstantHashValue(136)) = db.TextHeadingC()
                colinfo(ConstantTable2.ConstantHashValue(11)) = db.MakeTitle(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(238)) = db.MakeTitle(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(117)) = db.MakeTitle(StringTable.GetString(3130784), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(636)) = db.MakeTitle(StringTable.GetString(3131230), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(307)) = db.FormatPlain(StringTable.GetString(3112349))
                colinfo(ConstantTable2.ConstantHashValue(236)) = db.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3112476), StringTable.GetString(3112459), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(203))
                ' Both Inset1 and Inset3 are set on styleB before LayoutPanelA. In the stepped
                ' branch, the same two values reach LayoutGridC only through its shared style.
                styleB.Inset1 = ConstantTable2.ConstantHashValue(637)
                styleB.Inset3 = ConstantTable2.ConstantHashValue(180)
                PanelLayoutHelper.LayoutPanelA(ConstantTable2.ConstantHashValue(5056), styleB, colinfo, db, ConstantTable2.ConstantHashValue(85))
                db.CreateField(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                colinfo(ConstantTable2.ConstantHashValue(64)) = db.TextHeadingE()
                db.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(206))
                colinfo(ConstantTable2.ConstantHashValue(41)) = db.MakeFooter(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(107)) = db.MakeFooter(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(9)) = db.MakeFooter(StringTable.GetString(3131230), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(121)) = db.FormatPlain(StringTable.GetString(3112557))
                ' SavePage followed by SetMargins with the same first key as the previous
                ' SetMargins in this branch. No RestorePage follows before the branch returns.
                db.SavePage()
                db.SetMargins(ConstantTable2.ConstantHashValue(206), ConstantTable2.ConstantHashValue(309))
                colinfo(ConstantTable2.ConstantHashValue(58)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3173559), StringTable.GetString(3131364))
                colinfo(ConstantTable2.ConstantHashValue(115)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121347), StringTable.GetString(3091167))
                colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3132336), StringTable.GetString(3091146))
                colinfo(ConstantTable2.ConstantHashValue(85)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3150094), StringTable.GetString(3131230))
                ' Ends the Sub after the last plain button.
                Exit Sub

            ' Second stepped branch. zi starts from a table value, and each pass XORs it with the
            ' key for 50, then picks one of the blocks labelled 171 to 191.
            Case ConstantTable2.ConstantHashValue(744)
                title = StringTable.GetString(3171464)
                ' The start value comes from ConstantHashValue rather than a seed call, so the
                ' first block depends only on the two table values.
                zi = ConstantTable2.ConstantHashValue(87)
                Do
                    ' The same successor rule as the other stepped branch: to reach label L, a
                    ' block stores L Xor key, and this line turns it back into L.
                    zi = zi Xor ConstantTable2.ConstantHashValue(50)
                    Select Case zi
                        ' Builds four titles. Their string keys reappear in the footers built by
                        ' the block labelled 179.
                        Case 171
                            colinfo(ConstantTable2.ConstantHashValue(149)) = db.MakeTitle(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(120)) = db.MakeTitle(StringTable.GetString(3171618), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(109)) = db.MakeTitle(StringTable.GetString(3171683), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(43)) = db.MakeTitle(StringTable.GetString(3170570), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            ' Successor literal. It becomes the next label after the XOR, so
                            ' editing it changes which block follows.
                            zi = 2
                        Case 172
                            ' Builds sized labels and a range button, then creates a field with
                            ' keys 191 and 206. The block labelled 173 later passes that same pair
                            ' to SetMargins.
                            colinfo(ConstantTable2.ConstantHashValue(730)) = db.BuildLabelSizedBasic(StringTable.GetString(3170747))
                            colinfo(ConstantTable2.ConstantHashValue(274)) = db.FormatRaw(StringTable.GetString(3170702))
                            colinfo(ConstantTable2.ConstantHashValue(8)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(114), _RangeType), StringTable.GetString(3170776), StringTable.GetString(3164410), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(4994))
                            db.CreateField(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206))
                            zi = 23
                        Case 173
                            ' The CreateField plus TextHeadingE pair, then margins and the first
                            ' footer. This must come after the layout pass in the block labelled
                            ' 174.
                            db.CreateField(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                            colinfo(ConstantTable2.ConstantHashValue(64)) = db.TextHeadingE()
                            db.SetMargins(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206))
                            colinfo(ConstantTable2.ConstantHashValue(41)) = db.MakeFooter(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            zi = 31
                        Case 174
                            ' Adds a title, the plain entry and the height button, then runs
                            ' LayoutPanel over the slots filled so far.
                            colinfo(ConstantTable2.ConstantHashValue(76)) = db.MakeTitle(StringTable.GetString(3188287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(295)) = db.FormatPlain(StringTable.GetString(3112349))
                            colinfo(ConstantTable2.ConstantHashValue(48)) = db.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3112476), StringTable.GetString(3112459), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                            PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(4964), colinfo, db, ConstantTable2.ConstantHashValue(85))
                            zi = 1
                        Case 175
                            ' A range button, an indexed tool button and two sized labels. The
                            ' same slot keys, 728 and 729, are used by the three-code branch for
                            ' its sized labels.
                            colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3188320), StringTable.GetString(3188569), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2095))
                            colinfo(ConstantTable2.ConstantHashValue(147)) = db.BuildToolButtonIndex(ConstantTable2.ConstantHashValue(15))
                            colinfo(ConstantTable2.ConstantHashValue(728)) = db.BuildLabelSizedBasic(StringTable.GetString(3186802))
                            colinfo(ConstantTable2.ConstantHashValue(729)) = db.BuildLabelSizedBasic(StringTable.GetString(3186757))
                            zi = 0
                        Case 176
                            ' Builds four plain buttons. The block labelled 183 builds another
                            ' four into the other button slots.
                            colinfo(ConstantTable2.ConstantHashValue(55)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121347), StringTable.GetString(3091167))
                            colinfo(ConstantTable2.ConstantHashValue(115)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3187001), StringTable.GetString(3091146))
                            colinfo(ConstantTable2.ConstantHashValue(58)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3186947), StringTable.GetString(3187070))
                            colinfo(ConstantTable2.ConstantHashValue(59)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3185981), StringTable.GetString(3185959))
                            zi = 27
                        Case 177
                            ' A range button, a plain entry and a raw-format entry, then a range
                            ' button with the _RangeType keyed 177. The block labelled 178 uses
                            ' that same type for its range button.
                            colinfo(ConstantTable2.ConstantHashValue(24)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3091146), StringTable.GetString(3091142), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                            colinfo(ConstantTable2.ConstantHashValue(273)) = db.FormatPlain(StringTable.GetString(3089594))
                            colinfo(ConstantTable2.ConstantHashValue(297)) = db.FormatRaw(StringTable.GetString(3186096))
                            colinfo(ConstantTable2.ConstantHashValue(14)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(3186084), StringTable.GetString(3186287), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(2575))
                            zi = 30
                        Case 178
                            ' Builds range entries and two range labels whose last argument is key
                            ' 0.
                            colinfo(ConstantTable2.ConstantHashValue(7)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(177), _RangeType), StringTable.GetString(3186363), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2576))
                            colinfo(ConstantTable2.ConstantHashValue(298)) = db.FormatRaw(StringTable.GetString(3186415))
                            colinfo(ConstantTable2.ConstantHashValue(236)) = db.BuildRangeLabel(CType(ConstantTable2.ConstantHashValue(386), _RangeType), StringTable.GetString(3186543), StringTable.GetString(3184932), StringTable.GetString(3184984), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(80)) = db.BuildRangeLabel(CType(ConstantTable2.ConstantHashValue(743), _RangeType), StringTable.GetString(3185100), StringTable.GetString(3185225), StringTable.GetString(3185332), ConstantTable2.ConstantHashValue(0))
                            ' The successor comes from a table lookup rather than a literal, so
                            ' the block that runs next is set by that table value XORed with the
                            ' loop key.
                            zi = ConstantTable2.ConstantHashValue(120)
                        Case 179
                            ' Builds four footers that reuse the strings of the four titles in the
                            ' block labelled 171.
                            colinfo(ConstantTable2.ConstantHashValue(420)) = db.MakeFooter(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(499)) = db.MakeFooter(StringTable.GetString(3171618), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(816)) = db.MakeFooter(StringTable.GetString(3171683), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(301)) = db.MakeFooter(StringTable.GetString(3170570), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            zi = 21
                        Case 180
                            ' Allocates colinfo and sets its count. Since ReDim discards the
                            ' array, this block must run before any block that writes colinfo, or
                            ' those earlier writes are lost.
                            colcount = ConstantTable2.ConstantHashValue(398)
                            ReDim colinfo(colcount + ConstantTable2.ConstantHashValue(1) - 1)
                            ' SetPageLayout takes one more number than SetPageVisibility, and the
                            ' Boolean from key 1 moves to the last position.
                            db.SetPageLayout(ConstantTable2.ConstantHashValue(364), ConstantTable2.ConstantHashValue(160), ConstantTable2.ConstantHashValue(629), ConstantTable2.ConstantHashValue(1) <> 0)
                            ' FormatCellRange takes two range keys before the text and a size key
                            ' after it.
                            colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCellRange(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(4963), ConstantTable2.ConstantHashValue(5057), db.TextString(StringTable.GetString(3185473), ""), ConstantTable2.ConstantHashValue(191))
                            zi = 18
                        Case 181
                            ' A sized button, two plain entries and a range button that match
                            ' calls in the other branches.
                            colinfo(ConstantTable2.ConstantHashValue(105)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3183638), StringTable.GetString(3183365), ConstantTable2.ConstantHashValue(309))
                            colinfo(ConstantTable2.ConstantHashValue(23)) = db.FormatPlain(StringTable.GetString(3091189))
                            colinfo(ConstantTable2.ConstantHashValue(272)) = db.FormatPlain(StringTable.GetString(3091179))
                            colinfo(ConstantTable2.ConstantHashValue(25)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3091167), StringTable.GetString(3206302), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                            zi = 29
                        Case 182
                            ' The row bracket encloses only the sized button. The range button and
                            ' the second sized button after EndRow sit outside it.
                            db.BeginRow()
                            colinfo(ConstantTable2.ConstantHashValue(306)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3206508), StringTable.GetString(3206475), ConstantTable2.ConstantHashValue(173))
                            db.EndRow()
                            colinfo(ConstantTable2.ConstantHashValue(17)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(356), _RangeType), StringTable.GetString(3206847), StringTable.GetString(3206805), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2513))
                            colinfo(ConstantTable2.ConstantHashValue(1885)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3205385), StringTable.GetString(3206847), ConstantTable2.ConstantHashValue(173))
                            zi = 20
                        Case 183
                            ' Builds four plain buttons in the slots that the three-code branch
                            ' fills after LayoutColumns.
                            colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3205381), StringTable.GetString(3205596))
                            colinfo(ConstantTable2.ConstantHashValue(54)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3205690), StringTable.GetString(3205664))
                            colinfo(ConstantTable2.ConstantHashValue(51)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3205668), StringTable.GetString(3204196))
                            colinfo(ConstantTable2.ConstantHashValue(56)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3204190), StringTable.GetString(3204170))
                            zi = 19
                        Case 184
                            ' Two EndRow calls surround a range button and a sized button, so the
                            ' row state here depends on what the preceding block left open.
                            db.EndRow()
                            colinfo(ConstantTable2.ConstantHashValue(329)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), _RangeType), StringTable.GetString(3207700), StringTable.GetString(3197461), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(2514))
                            colinfo(ConstantTable2.ConstantHashValue(1529)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3197538), StringTable.GetString(3207700), ConstantTable2.ConstantHashValue(173))
                            db.EndRow()
                            zi = 3
                        Case 185
                            ' The last footer and the plain entry that precedes SavePage, then
                            ' margins keyed 338 and 309 for the buttons that follow.
                            colinfo(ConstantTable2.ConstantHashValue(817)) = db.MakeFooter(StringTable.GetString(3188287), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            colinfo(ConstantTable2.ConstantHashValue(121)) = db.FormatPlain(StringTable.GetString(3112557))
                            db.SavePage()
                            db.SetMargins(ConstantTable2.ConstantHashValue(338), ConstantTable2.ConstantHashValue(309))
                            zi = 28
                        Case 186
                            ' A plain entry, a tool button, a typed button with a height argument
                            ' and a range button. The three-code branch builds the same group at
                            ' the same slot keys.
                            colinfo(ConstantTable2.ConstantHashValue(304)) = db.FormatPlain(StringTable.GetString(3105136))
                            colinfo(ConstantTable2.ConstantHashValue(233)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                            colinfo(ConstantTable2.ConstantHashValue(9)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3197602), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(4962), ConstantTable2.ConstantHashValue(527), StringTable.GetString(3197585), ConstantTable2.ConstantHashValue(173))
                            colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3206475), StringTable.GetString(3197725), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(1109))
                            zi = 26
                        Case 187
                            ' Opens a row with BeginRow and does not close it. The block labelled
                            ' 188 builds the table and calls EndRow, so 187 must hand over
                            ' directly to 188 for the bracket to hold.
                            colinfo(ConstantTable2.ConstantHashValue(294)) = db.FormatPlain(StringTable.GetString(3112198))
                            colinfo(ConstantTable2.ConstantHashValue(3)) = db.BuildLabelTextBasic(StringTable.GetString(3112291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                            colinfo(ConstantTable2.ConstantHashValue(30)) = db.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                            db.BeginRow()
                            zi = 16
                        Case 188
                            ' Builds the table into the slot keyed 16 that the label in the block
                            ' labelled 187 refers to. It then closes the row and starts the
                            ' five-label group.
                            colinfo(ConstantTable2.ConstantHashValue(16)) = db.BuildTable()
                            db.EndRow()
                            colinfo(ConstantTable2.ConstantHashValue(208)) = db.BuildLabelA()
                            colinfo(ConstantTable2.ConstantHashValue(98)) = db.BuildLabelC()
                            zi = 17
                        Case 189
                            ' Finishes the five-label group, then adds the first title.
                            colinfo(ConstantTable2.ConstantHashValue(398)) = db.FormatDefault()
                            colinfo(ConstantTable2.ConstantHashValue(27)) = db.BuildLabelB()
                            colinfo(ConstantTable2.ConstantHashValue(307)) = db.TextHeadingC()
                            colinfo(ConstantTable2.ConstantHashValue(65)) = db.MakeTitle(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                            zi = 7
                        Case 190
                            ' BuildLabelSpin takes a label text and four numbers. The two spin
                            ' labels here differ only in their text and third argument.
                            colinfo(ConstantTable2.ConstantHashValue(164)) = db.BuildLabelSpin(StringTable.GetString(3197843), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(161), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            colinfo(ConstantTable2.ConstantHashValue(166)) = db.BuildLabelSpin(StringTable.GetString(3197910), ConstantTable2.ConstantHashValue(155), ConstantTable2.ConstantHashValue(68), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1))
                            colinfo(ConstantTable2.ConstantHashValue(282)) = db.FormatPlain(StringTable.GetString(3091096))
                            colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3195921), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1106), ConstantTable2.ConstantHashValue(261), StringTable.GetString(3199965), ConstantTable2.ConstantHashValue(659))
                            zi = 25
                        Case 191
                            ' The final block. It fills the slot keyed 62 and leaves through Exit
                            ' Sub, the only way out of this loop.
                            colinfo(ConstantTable2.ConstantHashValue(62)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3222578), StringTable.GetString(3188287))
                            Exit Sub
                        Case Else
                            ' Any unmatched state value resets zi to the start value, so the next
                            ' pass runs the first block again.
                            zi = ConstantTable2.ConstantHashValue(87)
                    End Select
                Loop

            ' Serves a range of codes. It starts at the lookup for 575 and spans the table value
            ' for key 2. The inner Select blocks below subtract the start value to get the
            ' variant.
            Case ConstantTable2.ConstantHashValue(575) To ConstantTable2.ConstantHashValue(575) + ConstantTable2.ConstantHashValue(2)
                title = StringTable.GetString(3091044)
                colcount = ConstantTable2.ConstantHashValue(42)
                ReDim colinfo(colcount + ConstantTable2.ConstantHashValue(1) - 1)
                ' Page setup is shared by all codes in the range. Only later steps depend on the
                ' variant.
                db.SetPageLayout(ConstantTable2.ConstantHashValue(278), ConstantTable2.ConstantHashValue(1958), ConstantTable2.ConstantHashValue(242), ConstantTable2.ConstantHashValue(1) <> 0)
                ' The inner Select blocks handle offsets 0, 1 and 2. An offset inside the range
                ' that is none of these skips the variant lines and gets only the shared ones.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCellRange(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5058), ConstantTable2.ConstantHashValue(5059), db.TextString(StringTable.GetString(3224406), ""), ConstantTable2.ConstantHashValue(476))
                    Case 1
                        colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCellRange(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5060), ConstantTable2.ConstantHashValue(5061), db.TextString(StringTable.GetString(3214573), ""), ConstantTable2.ConstantHashValue(476))
                    Case 2
                        colinfo(ConstantTable2.ConstantHashValue(1)) = db.FormatCellRange(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5062), ConstantTable2.ConstantHashValue(5063), db.TextString(StringTable.GetString(3214769), ""), ConstantTable2.ConstantHashValue(476))
                End Select
                ' The shared plain entry sits between two variant blocks, so it keeps its position
                ' in the fill order for every variant.
                colinfo(ConstantTable2.ConstantHashValue(282)) = db.FormatPlain(StringTable.GetString(3091096))
                ' Picks a typed height button for the slot keyed 6. The variants differ in two
                ' range keys and in the trailing string.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3195921), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(5064), ConstantTable2.ConstantHashValue(5065), StringTable.GetString(3215029), ConstantTable2.ConstantHashValue(271))
                    Case 1
                        colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3195921), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(591), ConstantTable2.ConstantHashValue(2199), StringTable.GetString(3214978), ConstantTable2.ConstantHashValue(271))
                    Case 2
                        colinfo(ConstantTable2.ConstantHashValue(6)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3195921), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(599), ConstantTable2.ConstantHashValue(2171), StringTable.GetString(3199965), ConstantTable2.ConstantHashValue(271))
                End Select
                colinfo(ConstantTable2.ConstantHashValue(23)) = db.FormatPlain(StringTable.GetString(3091189))
                colinfo(ConstantTable2.ConstantHashValue(272)) = db.FormatPlain(StringTable.GetString(3091179))
                colinfo(ConstantTable2.ConstantHashValue(25)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3), _RangeType), StringTable.GetString(3091167), StringTable.GetString(3206302), ConstantTable2.ConstantHashValue(174), ConstantTable2.ConstantHashValue(175))
                colinfo(ConstantTable2.ConstantHashValue(24)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(4), _RangeType), StringTable.GetString(3091146), StringTable.GetString(3091142), ConstantTable2.ConstantHashValue(43), ConstantTable2.ConstantHashValue(176))
                colinfo(ConstantTable2.ConstantHashValue(273)) = db.FormatPlain(StringTable.GetString(3215162))
                ' From here until the next variant block, every code in the range builds the same
                ' tool button, typed buttons, labels and range buttons.
                colinfo(ConstantTable2.ConstantHashValue(22)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ToolButton))
                colinfo(ConstantTable2.ConstantHashValue(66)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3215243), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5066), ConstantTable2.ConstantHashValue(2241), StringTable.GetString(3215370), ConstantTable2.ConstantHashValue(116))
                ' BuildTypedButtonLabel has the same shape as BuildTypedButtonHeight but lacks the
                ' final size argument.
                colinfo(ConstantTable2.ConstantHashValue(19)) = db.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3215459), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5067), ConstantTable2.ConstantHashValue(2255), StringTable.GetString(3215424))
                colinfo(ConstantTable2.ConstantHashValue(107)) = db.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3215492), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5068), ConstantTable2.ConstantHashValue(2228), StringTable.GetString(3215648))
                colinfo(ConstantTable2.ConstantHashValue(108)) = db.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3215459), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(5069), ConstantTable2.ConstantHashValue(2237), StringTable.GetString(3215795))
                colinfo(ConstantTable2.ConstantHashValue(147)) = db.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3215492), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5070), ConstantTable2.ConstantHashValue(2244), StringTable.GetString(3215840))
                colinfo(ConstantTable2.ConstantHashValue(81)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), _RangeType), StringTable.GetString(3237027), StringTable.GetString(3186287), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(2250))
                colinfo(ConstantTable2.ConstantHashValue(135)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(316), _RangeType), StringTable.GetString(3237292), StringTable.GetString(3186287), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(2217))
                colinfo(ConstantTable2.ConstantHashValue(14)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(887), _RangeType), StringTable.GetString(3237531), StringTable.GetString(3186287), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(2220))
                colinfo(ConstantTable2.ConstantHashValue(80)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(316), _RangeType), StringTable.GetString(3236136), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(2221))
                colinfo(ConstantTable2.ConstantHashValue(339)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(0), _ButtonType), StringTable.GetString(3236677), StringTable.GetString(3236779))
                colinfo(ConstantTable2.ConstantHashValue(34)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(316), _RangeType), StringTable.GetString(3236847), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(178), ConstantTable2.ConstantHashValue(2262))
                colinfo(ConstantTable2.ConstantHashValue(102)) = db.BuildToolButtonIndex(ConstantTable2.ConstantHashValue(4))
                colinfo(ConstantTable2.ConstantHashValue(20)) = db.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3243114), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(5071), ConstantTable2.ConstantHashValue(2261), StringTable.GetString(3243294))
                colinfo(ConstantTable2.ConstantHashValue(113)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3145), _RangeType), StringTable.GetString(3243274), StringTable.GetString(3126875), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2230))
                colinfo(ConstantTable2.ConstantHashValue(7)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(3145), _RangeType), StringTable.GetString(3243430), StringTable.GetString(3186287), ConstantTable2.ConstantHashValue(181), ConstantTable2.ConstantHashValue(2246))
                colinfo(ConstantTable2.ConstantHashValue(304)) = db.FormatPlain(StringTable.GetString(3105136))
                ' The largest variant block. Offset 0 builds three sized buttons, each in its own
                ' row bracket. Offset 1 builds two. Offset 2 builds three with a different bracket
                ' pattern. The block then adds sized labels.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        colinfo(ConstantTable2.ConstantHashValue(233)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(12), _ToolButton))
                        colinfo(ConstantTable2.ConstantHashValue(9)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3197602), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(2512), ConstantTable2.ConstantHashValue(2232), StringTable.GetString(3242690), ConstantTable2.ConstantHashValue(338))
                        colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3242902), StringTable.GetString(3197725), ConstantTable2.ConstantHashValue(803), ConstantTable2.ConstantHashValue(2263))
                        ' The BeginRow and EndRow pairs put each sized button on its own row after
                        ' the range button that names the same text.
                        db.BeginRow()
                        colinfo(ConstantTable2.ConstantHashValue(306)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3241156), StringTable.GetString(3242902), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(17)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(356), _RangeType), StringTable.GetString(3235715), StringTable.GetString(3206805), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(3043))
                        db.BeginRow()
                        colinfo(ConstantTable2.ConstantHashValue(1885)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3234131), StringTable.GetString(3235715), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(329)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), _RangeType), StringTable.GetString(3234296), StringTable.GetString(3197461), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(2183))
                        db.BeginRow()
                        colinfo(ConstantTable2.ConstantHashValue(1529)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3234263), StringTable.GetString(3234296), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(112)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(252), _RangeType), StringTable.GetString(3234243), StringTable.GetString(3234311), ConstantTable2.ConstantHashValue(253), ConstantTable2.ConstantHashValue(3018))
                        db.BeginRow()
                        colinfo(ConstantTable2.ConstantHashValue(10)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3234378), StringTable.GetString(3234243), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(92), _RangeType), StringTable.GetString(3234484), StringTable.GetString(3188569), ConstantTable2.ConstantHashValue(194), ConstantTable2.ConstantHashValue(2201))
                        colinfo(ConstantTable2.ConstantHashValue(728)) = db.BuildLabelSizedBasic(StringTable.GetString(3234454))
                        colinfo(ConstantTable2.ConstantHashValue(729)) = db.BuildLabelSizedBasic(StringTable.GetString(3234521))
                        colinfo(ConstantTable2.ConstantHashValue(730)) = db.BuildLabelSizedBasic(StringTable.GetString(3234588))
                        colinfo(ConstantTable2.ConstantHashValue(731)) = db.BuildLabelSizedBasic(StringTable.GetString(3232827))
                    ' Variant 1 uses a different tool button key and plain range types for its
                    ' buttons, and adds only two sized labels.
                    Case 1
                        colinfo(ConstantTable2.ConstantHashValue(233)) = db.BuildToolButtonBasic(CType(ConstantTable2.ConstantHashValue(8), _ToolButton))
                        colinfo(ConstantTable2.ConstantHashValue(9)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3197602), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(600), ConstantTable2.ConstantHashValue(2215), StringTable.GetString(3232859), ConstantTable2.ConstantHashValue(338))
                        colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(3233151), StringTable.GetString(3233199), ConstantTable2.ConstantHashValue(463), ConstantTable2.ConstantHashValue(5072))
                        db.BeginRow()
                        colinfo(ConstantTable2.ConstantHashValue(306)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3233185), StringTable.GetString(3233151), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(17)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(3233274), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(467), ConstantTable2.ConstantHashValue(2175))
                        db.BeginRow()
                        colinfo(ConstantTable2.ConstantHashValue(1885)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3233525), StringTable.GetString(3233274), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(1), _RangeType), StringTable.GetString(3233479), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(2857))
                        colinfo(ConstantTable2.ConstantHashValue(728)) = db.BuildLabelSizedBasic(StringTable.GetString(3233544))
                        colinfo(ConstantTable2.ConstantHashValue(729)) = db.BuildLabelSizedBasic(StringTable.GetString(3256793))
                    ' Variant 2 builds no tool button in the slot keyed 233, so that slot is not
                    ' written in this variant.
                    Case 2
                        colinfo(ConstantTable2.ConstantHashValue(9)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3197602), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5073), ConstantTable2.ConstantHashValue(2219), StringTable.GetString(3197585), ConstantTable2.ConstantHashValue(338))
                        colinfo(ConstantTable2.ConstantHashValue(12)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), _RangeType), StringTable.GetString(3256903), StringTable.GetString(3197461), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(5074))
                        db.BeginRow()
                        colinfo(ConstantTable2.ConstantHashValue(306)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3257098), StringTable.GetString(3256903), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(17)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(420), _RangeType), StringTable.GetString(3247214), StringTable.GetString(3247439), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2264))
                        colinfo(ConstantTable2.ConstantHashValue(1885)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3233525), StringTable.GetString(3247214), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(329)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(499), _RangeType), StringTable.GetString(3247570), StringTable.GetString(3197461), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(412))
                        colinfo(ConstantTable2.ConstantHashValue(1529)) = db.BuildFullButtonSize(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3249983), StringTable.GetString(3247570), ConstantTable2.ConstantHashValue(338))
                        db.EndRow()
                        colinfo(ConstantTable2.ConstantHashValue(2)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(149), _RangeType), StringTable.GetString(3250037), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(192), ConstantTable2.ConstantHashValue(2271))
                        colinfo(ConstantTable2.ConstantHashValue(728)) = db.BuildLabelSizedBasic(StringTable.GetString(3250073))
                        colinfo(ConstantTable2.ConstantHashValue(729)) = db.BuildLabelSizedBasic(StringTable.GetString(3250158))
                        colinfo(ConstantTable2.ConstantHashValue(730)) = db.BuildLabelSizedBasic(StringTable.GetString(3248162))
                End Select
                ' A raw-format entry shared by all variants, placed before the variant buttons
                ' that follow it.
                colinfo(ConstantTable2.ConstantHashValue(287)) = db.FormatRaw(StringTable.GetString(3261435))
                ' Variants 0 and 2 fill the slots keyed 111 and 118. Variant 1 fills 112 and 118,
                ' so the slot keyed 111 is not written for it here.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        colinfo(ConstantTable2.ConstantHashValue(111)) = db.BuildTypedButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3261423), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5075), ConstantTable2.ConstantHashValue(3218))
                        colinfo(ConstantTable2.ConstantHashValue(118)) = db.BuildTypedButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3267662), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5076), ConstantTable2.ConstantHashValue(3217))
                    Case 1
                        colinfo(ConstantTable2.ConstantHashValue(112)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(19), _RangeType), StringTable.GetString(3267748), StringTable.GetString(3105099), ConstantTable2.ConstantHashValue(465), ConstantTable2.ConstantHashValue(3216))
                        colinfo(ConstantTable2.ConstantHashValue(118)) = db.BuildTypedButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3267839), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5077), ConstantTable2.ConstantHashValue(3233))
                    Case 2
                        colinfo(ConstantTable2.ConstantHashValue(111)) = db.BuildTypedButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3261423), ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(5078), ConstantTable2.ConstantHashValue(3232))
                        colinfo(ConstantTable2.ConstantHashValue(118)) = db.BuildTypedButtonBasic(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3267662), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5076), ConstantTable2.ConstantHashValue(1136))
                End Select
                ' The indexed tool button is shared by all variants.
                colinfo(ConstantTable2.ConstantHashValue(274)) = db.BuildToolButtonIndex(ConstantTable2.ConstantHashValue(15))
                ' A fresh Integer array whose upper bound is the table value for key 7 minus one.
                ' Its slots start at zero before the variant writes.
                ReDim tofdbuggin(ConstantTable2.ConstantHashValue(7) - 1)
                ' Each variant writes three numbers into the slots keyed 1, 2 and 12, and the next
                ' three calls read them back. With an offset outside 0 to 2, those slots keep
                ' their zero start value.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        tofdbuggin(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(5032)
                        tofdbuggin(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1460)
                        tofdbuggin(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(5079)
                    Case 1
                        tofdbuggin(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(5080)
                        tofdbuggin(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(5081)
                        tofdbuggin(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(5082)
                    Case 2
                        tofdbuggin(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(5083)
                        tofdbuggin(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(5084)
                        tofdbuggin(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(2484)
                End Select

                ' The typed height button takes its fifth argument from tofdbuggin, so its value
                ' depends on the variant chosen above.
                colinfo(ConstantTable2.ConstantHashValue(110)) = db.BuildTypedButtonHeight(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3267865), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5085), tofdbuggin(ConstantTable2.ConstantHashValue(1)), StringTable.GetString(3268003), ConstantTable2.ConstantHashValue(338))
                colinfo(ConstantTable2.ConstantHashValue(8)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(109), _RangeType), StringTable.GetString(3268049), StringTable.GetString(3268141), ConstantTable2.ConstantHashValue(187), tofdbuggin(ConstantTable2.ConstantHashValue(2)))
                colinfo(ConstantTable2.ConstantHashValue(213)) = db.BuildRangeButton(CType(ConstantTable2.ConstantHashValue(212), _RangeType), StringTable.GetString(3268130), StringTable.GetString(3268329), ConstantTable2.ConstantHashValue(2502), tofdbuggin(ConstantTable2.ConstantHashValue(12)))
                ' The field keyed 1218 and 338 is followed by a second field keyed 191 and 206.
                ' The margins set later depend on the variant.
                db.CreateField(ConstantTable2.ConstantHashValue(1218), ConstantTable2.ConstantHashValue(338))
                colinfo(ConstantTable2.ConstantHashValue(300)) = db.FormatPlain(StringTable.GetString(3279949))
                colinfo(ConstantTable2.ConstantHashValue(114)) = db.BuildTypedButtonLabel(CType(ConstantTable2.ConstantHashValue(1), _ButtonType), StringTable.GetString(3280177), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(5086), ConstantTable2.ConstantHashValue(3452), "")
                colinfo(ConstantTable2.ConstantHashValue(119)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3279848), StringTable.GetString(3279846))
                db.CreateField(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206))
                colinfo(ConstantTable2.ConstantHashValue(294)) = db.FormatPlain(StringTable.GetString(3112198))
                colinfo(ConstantTable2.ConstantHashValue(3)) = db.BuildLabelTextBasic(StringTable.GetString(3112291), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(207))
                ' Label and table share the slot key 16, and BuildTable sits inside its own row
                ' bracket, as in the other branches.
                colinfo(ConstantTable2.ConstantHashValue(30)) = db.BuildLabelForIndex(ConstantTable2.ConstantHashValue(16))
                db.BeginRow()
                colinfo(ConstantTable2.ConstantHashValue(16)) = db.BuildTable()
                db.EndRow()
                colinfo(ConstantTable2.ConstantHashValue(45)) = db.BuildLabelTextSimple(StringTable.GetString(3277824), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2619), StringTable.GetString(3278829))
                ' The offset label is placed at db.Position plus a table value, so its placement
                ' depends on everything built before this line. Moving this line changes where the
                ' label lands.
                colinfo(ConstantTable2.ConstantHashValue(340)) = db.BuildLabelTextOffset(StringTable.GetString(3278818), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2618), db.Position + ConstantTable2.ConstantHashValue(65))
                colinfo(ConstantTable2.ConstantHashValue(208)) = db.BuildLabelA()
                colinfo(ConstantTable2.ConstantHashValue(98)) = db.BuildLabelC()
                colinfo(ConstantTable2.ConstantHashValue(42)) = db.FormatDefault()
                colinfo(ConstantTable2.ConstantHashValue(27)) = db.BuildLabelB()
                colinfo(ConstantTable2.ConstantHashValue(307)) = db.TextHeadingC()
                colinfo(ConstantTable2.ConstantHashValue(65)) = db.MakeTitle(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(149)) = db.MakeTitle(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                ' The first two titles are shared by all variants, and this block adds two titles
                ' that depend on the variant. The footers further down reuse the same string keys
                ' for each variant.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        colinfo(ConstantTable2.ConstantHashValue(120)) = db.MakeTitle(StringTable.GetString(3171618), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                        colinfo(ConstantTable2.ConstantHashValue(109)) = db.MakeTitle(StringTable.GetString(3278784), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    Case 1
                        colinfo(ConstantTable2.ConstantHashValue(120)) = db.MakeTitle(StringTable.GetString(3276842), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                        colinfo(ConstantTable2.ConstantHashValue(109)) = db.MakeTitle(StringTable.GetString(3276920), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    Case 2
                        colinfo(ConstantTable2.ConstantHashValue(120)) = db.MakeTitle(StringTable.GetString(3276882), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                        colinfo(ConstantTable2.ConstantHashValue(109)) = db.MakeTitle(StringTable.GetString(3171683), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                End Select
                colinfo(ConstantTable2.ConstantHashValue(76)) = db.MakeTitle(StringTable.GetString(3277004), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(674)) = db.MakeTitle(StringTable.GetString(3277109), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(211), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(295)) = db.FormatPlain(StringTable.GetString(3112349))
                colinfo(ConstantTable2.ConstantHashValue(48)) = db.BuildFullButtonHeight(CType(ConstantTable2.ConstantHashValue(12), _ButtonType), StringTable.GetString(3112476), StringTable.GetString(3112459), ConstantTable2.ConstantHashValue(187), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(141))
                ' LayoutPanel runs with a first key that depends on the variant, over the slots
                ' filled so far.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5087), colinfo, db, ConstantTable2.ConstantHashValue(85))
                    Case 1
                        PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5088), colinfo, db, ConstantTable2.ConstantHashValue(85))
                    Case 2
                        PanelLayoutHelper.LayoutPanel(ConstantTable2.ConstantHashValue(5089), colinfo, db, ConstantTable2.ConstantHashValue(85))
                End Select
                ' The CreateField plus TextHeadingE pair that closes the table section in every
                ' branch.
                db.CreateField(ConstantTable2.ConstantHashValue(218), ConstantTable2.ConstantHashValue(85))
                colinfo(ConstantTable2.ConstantHashValue(64)) = db.TextHeadingE()

                ' Variant 0 passes key 191 as the first margin, and variants 1 and 2 both pass
                ' 116.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        db.SetMargins(ConstantTable2.ConstantHashValue(191), ConstantTable2.ConstantHashValue(206))
                    Case 1
                        db.SetMargins(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(206))
                    Case 2
                        db.SetMargins(ConstantTable2.ConstantHashValue(116), ConstantTable2.ConstantHashValue(206))
                End Select
                ' Footers for the two shared titles. The variant footers follow, and then two more
                ' shared footers.
                colinfo(ConstantTable2.ConstantHashValue(41)) = db.MakeFooter(StringTable.GetString(3091167), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(420)) = db.MakeFooter(StringTable.GetString(3091146), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        colinfo(ConstantTable2.ConstantHashValue(499)) = db.MakeFooter(StringTable.GetString(3171618), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                        colinfo(ConstantTable2.ConstantHashValue(816)) = db.MakeFooter(StringTable.GetString(3278784), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    Case 1
                        colinfo(ConstantTable2.ConstantHashValue(499)) = db.MakeFooter(StringTable.GetString(3276842), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                        colinfo(ConstantTable2.ConstantHashValue(816)) = db.MakeFooter(StringTable.GetString(3276920), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                    Case 2
                        colinfo(ConstantTable2.ConstantHashValue(499)) = db.MakeFooter(StringTable.GetString(3276882), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                        colinfo(ConstantTable2.ConstantHashValue(816)) = db.MakeFooter(StringTable.GetString(3171683), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                End Select
                ' The last two footers reuse title strings keyed 3277274 and 3277109. The second
                ' of these matches a title built above.
                colinfo(ConstantTable2.ConstantHashValue(817)) = db.MakeFooter(StringTable.GetString(3277274), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
                colinfo(ConstantTable2.ConstantHashValue(1000)) = db.MakeFooter(StringTable.GetString(3277109), ConstantTable2.ConstantHashValue(15), ConstantTable2.ConstantHashValue(210), ConstantTable2.ConstantHashValue(219), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))

                ' The plain entry that precedes SavePage, then margins keyed 339 and 309 for the
                ' saved-page buttons.
                colinfo(ConstantTable2.ConstantHashValue(121)) = db.FormatPlain(StringTable.GetString(3112557))
                db.SavePage()
                db.SetMargins(ConstantTable2.ConstantHashValue(339), ConstantTable2.ConstantHashValue(309))
                colinfo(ConstantTable2.ConstantHashValue(55)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3121347), StringTable.GetString(3091167))
                colinfo(ConstantTable2.ConstantHashValue(115)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3187001), StringTable.GetString(3091146))
                colinfo(ConstantTable2.ConstantHashValue(58)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3283741), StringTable.GetString(3282053))
                colinfo(ConstantTable2.ConstantHashValue(238)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282124), StringTable.GetString(3282218))
                colinfo(ConstantTable2.ConstantHashValue(116)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282209), StringTable.GetString(3282195))
                colinfo(ConstantTable2.ConstantHashValue(11)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282358), StringTable.GetString(3282424))
                ' A row bracket around the single button stored in the slot keyed 261.
                db.BeginRow()
                colinfo(ConstantTable2.ConstantHashValue(261)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282490), StringTable.GetString(3282486))
                db.EndRow()
                colinfo(ConstantTable2.ConstantHashValue(59)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282611), StringTable.GetString(3282590))
                colinfo(ConstantTable2.ConstantHashValue(236)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282802), StringTable.GetString(3282872))
                ' Ends the saved-page section, then sets the columns for the variant buttons.
                db.RestorePage()
                db.LayoutColumns(ConstantTable2.ConstantHashValue(454), ConstantTable2.ConstantHashValue(108), ConstantTable2.ConstantHashValue(309))
                ' Variant 0 fills five button slots, including the slot keyed 60. Variants 1 and 2
                ' fill four, so the slot keyed 60 is not written for them.
                Select Case code - ConstantTable2.ConstantHashValue(575)
                    Case 0
                        colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3205381), StringTable.GetString(3205596))
                        colinfo(ConstantTable2.ConstantHashValue(56)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3204190), StringTable.GetString(3204170))
                        colinfo(ConstantTable2.ConstantHashValue(54)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3282837), StringTable.GetString(3205664))
                        colinfo(ConstantTable2.ConstantHashValue(51)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3302154), StringTable.GetString(3204196))
                        colinfo(ConstantTable2.ConstantHashValue(60)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3302262), StringTable.GetString(3302236))
                    Case 1
                        colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3302381), StringTable.GetString(3308552))
                        colinfo(ConstantTable2.ConstantHashValue(56)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3308557), StringTable.GetString(3308614))
                        colinfo(ConstantTable2.ConstantHashValue(54)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3308734), StringTable.GetString(3205664))
                        colinfo(ConstantTable2.ConstantHashValue(51)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3308704), StringTable.GetString(3308873))
                    Case 2
                        colinfo(ConstantTable2.ConstantHashValue(57)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3308866), StringTable.GetString(3309110))
                        colinfo(ConstantTable2.ConstantHashValue(56)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3309103), StringTable.GetString(3309085))
                        colinfo(ConstantTable2.ConstantHashValue(54)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3309074), StringTable.GetString(3205664))
                        colinfo(ConstantTable2.ConstantHashValue(51)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3309059), StringTable.GetString(3307610))
                End Select
                ' Two final buttons shared by all variants, placed after the variant buttons.
                colinfo(ConstantTable2.ConstantHashValue(62)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3222578), StringTable.GetString(3188287))
                colinfo(ConstantTable2.ConstantHashValue(117)) = db.BuildFullButtonBasic(CType(ConstantTable2.ConstantHashValue(7), _ButtonType), StringTable.GetString(3307805), StringTable.GetString(3307849))
                ' Ends the Sub after the last shared button.
                Exit Sub

        End Select
    End Sub
End Module
