Partial Module ButtonSetLoader

	''' <summary>
	''' Writes the primary panel's control definitions into gvar. Column10, Column14, col15 and
	''' GvsColumn are gvar indices chosen by the caller. myColumn and FormNames are read at
	''' ConstantHashValue(0), (1) and (2), so both must be at least that long. The header captions
	''' are written only when formSeq equals ConstantHashValue(1).
	''' </summary>
	Private Sub BuildPrimaryControls(formSeq As Integer, ByVal myColumn() As Integer, ByVal FormNames() As String, Column10 As Integer, Column14 As Integer, col15 As Integer, GvsColumn As Integer, Column6 As Integer, ByRef gvar() As String, ByRef OBJsys As PanelLayoutHelper.PanelState)

		' All three myColumn entries are read before anything else happens. A myColumn that is too
		' short therefore throws here, before any gvar slot or OBJsys indent has changed.
		' forms_column later becomes the col15 button's column, and child_Col and var_Col1 are the
		' two candidates for the range field's column.
		Dim forms_column As Integer = myColumn(ConstantTable2.ConstantHashValue(0))
		Dim child_Col As Integer = myColumn(ConstantTable2.ConstantHashValue(1))
		Dim var_Col1 As Integer = myColumn(ConstantTable2.ConstantHashValue(2))

		' These three names are used only to pick msg, which is the range field's third argument.
		' FormNames therefore supplies one candidate text for each formSeq case handled below.
		Dim master As String = FormNames(ConstantTable2.ConstantHashValue(0))
		Dim Line_Col As String = FormNames(ConstantTable2.ConstantHashValue(1))
		Dim nxthdr As String = FormNames(ConstantTable2.ConstantHashValue(2))

		' child_form is the last argument of the Column10 and Column14 buttons. The frmType
		' threshold and a ChlidFormNames index read ConstantHashValue(12) on their own, so
		' changing this local changes only those two buttons.
		Dim child_form As Integer = ConstantTable2.ConstantHashValue(12)
		' forms_new feeds col9 and the count label at Hrow + forms_new, and it is also the last
		' argument of the col15 button. Changing it moves the header rows, that label and the
		' button's geometry together.
		Dim forms_new As Integer = ConstantTable2.ConstantHashValue(89)
		Dim col4 As Integer = ConstantTable2.ConstantHashValue(149)
		Dim col5 As Integer = ConstantTable2.ConstantHashValue(160)
		Dim col6 As Integer = ConstantTable2.ConstantHashValue(206)
		Dim col7 As Integer = ConstantTable2.ConstantHashValue(19)

		' Each vertical position builds on the one before it: the previous position plus that
		' row's height plus a gap. Changing forms_new, col6 or col5 therefore moves every control
		' placed below it.
		Dim Hrow As Integer = col7
		' Traced: col9 = col7 + forms_new - ConstantHashValue(7). The second header row therefore
		' starts forms_new below Hrow, pulled back by ConstantHashValue(7).
		Dim col9 As Integer = Hrow + forms_new - ConstantTable2.ConstantHashValue(7)
		Dim col8 As Integer = col9 + col6 + ConstantTable2.ConstantHashValue(4)
		' Expanded, row2 = col7 + forms_new - ConstantHashValue(7) + col6 + ConstantHashValue(4) +
		' col5 + ConstantHashValue(15). Each of those terms shifts the row2 captions and the
		' Column10/Column14 buttons by the same amount.
		Dim row2 As Integer = col8 + col5 + ConstantTable2.ConstantHashValue(15)
		' row4 only aliases row2. Giving it its own formula would move Column10 and Column14 off
		' the row2 captions written in the header block.
		Dim row4 As Integer = row2

		Dim msg As String
		' formSeq ConstantHashValue(1) takes master, ConstantHashValue(2) takes Line_Col, and
		' every other value takes nxthdr, including 0 and values with no ChlidFormNames entry.
		Select Case formSeq
			Case ConstantTable2.ConstantHashValue(1)
				msg = master
			Case ConstantTable2.ConstantHashValue(2)
				msg = Line_Col
			Case Else
				msg = nxthdr
		End Select

		' Every Indent in this block is followed by an Unindent before the next caption group starts.
		' Keep the calls paired when adding labels.
		If formSeq = ConstantTable2.ConstantHashValue(1) Then
			' The header block writes fixed gvar indices, not the caller's ones, so gvar must be
			' long enough for every ConstantHashValue index used here. If a caller index matches
			' one of these slots, the later writes to Column10, Column14, col15 or GvsColumn
			' replace the caption stored here.
			gvar(ConstantTable2.ConstantHashValue(316)) = OBJsys.BuildLabelSizedSimple("", col7)
			OBJsys.Indent()
			gvar(ConstantTable2.ConstantHashValue(177)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2599180), col9)
			' This caption sits ConstantHashValue(12) away from col8, the row that the range field
			' is given, rather than on col8 itself.
			gvar(ConstantTable2.ConstantHashValue(743)) = OBJsys.BuildLabelSizedSimple("", col8 - ConstantTable2.ConstantHashValue(12))
			gvar(ConstantTable2.ConstantHashValue(386)) = OBJsys.BuildLabelSizedSimple("", row2)
			' Slots ConstantHashValue(360) and (364) get the same text on row2. row2 is also the
			' value of row4, where Column10 and Column14 are placed, so both captions share those
			' buttons' vertical position.
			gvar(ConstantTable2.ConstantHashValue(360)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2595043), row2)
			gvar(ConstantTable2.ConstantHashValue(364)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2595043), row2)
			OBJsys.Unindent()
			' The second caption group restarts at col7 and repeats the col9 and col8 -
			' ConstantHashValue(12) positions. It ends with four row2 captions instead of three,
			' and the last three of them use one StringTable entry.
			gvar(ConstantTable2.ConstantHashValue(77)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2600901), col7)
			OBJsys.Indent()
			gvar(ConstantTable2.ConstantHashValue(740)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2595051), col9)
			gvar(ConstantTable2.ConstantHashValue(1528)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2594952), col8 - ConstantTable2.ConstantHashValue(12))
			gvar(ConstantTable2.ConstantHashValue(1550)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2595039), row2)
			gvar(ConstantTable2.ConstantHashValue(1105)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2599034), row2)
			gvar(ConstantTable2.ConstantHashValue(416)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2599034), row2)
			gvar(ConstantTable2.ConstantHashValue(1370)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2599034), row2)
			OBJsys.Unindent()
		End If

		' The array has ConstantHashValue(31) slots and is indexed by formSeq below, so formSeq
		' must be below that length or an IndexOutOfRangeException is thrown. Slots left
		' unassigned stay Nothing. The & operator treats Nothing as empty text, so such a formSeq
		' gives a caption with no child-form name.
		Dim ChlidFormNames(ConstantTable2.ConstantHashValue(31) - 1) As String
		' Slot ConstantHashValue(0) is set to empty text explicitly. formSeq 0 therefore yields
		' the same caption as any slot left unassigned.
		ChlidFormNames(ConstantTable2.ConstantHashValue(0)) = ""
		' The same StringTable entry is also read directly for var in the ConstantHashValue(1)
		' branch, and the col15 label reads this slot. Changing one of these without the other
		' makes the label and the captions disagree.
		ChlidFormNames(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2595020)
		ChlidFormNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2595012)
		ChlidFormNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2595091)
		ChlidFormNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2612276)
		ChlidFormNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2633059)
		ChlidFormNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2633043)
		ChlidFormNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2633432)
		ChlidFormNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2630395)
		ChlidFormNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2630346)
		ChlidFormNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2635694)
		ChlidFormNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2635748)

		Dim frmType As String
		' frmType switches at ConstantHashValue(12). Every formSeq up to and including that value
		' gets the first text.
		If formSeq <= ConstantTable2.ConstantHashValue(12) Then
			' The first text is the same StringTable entry given to the count label at
			' ConstantHashValue(221) and to the Column10 button. For low formSeq values, the col15
			' button's frmType matches Column10's second argument.
			frmType = StringTable.GetString(2635750)
		Else
			frmType = StringTable.GetString(2623915)
		End If

		Dim var As String
		' formSeq ConstantHashValue(1) gets a count label in the col15 slot and no tooltip. Every
		' other formSeq gets a button there, with a tooltip built from the caller's slot numbers.
		If formSeq = ConstantTable2.ConstantHashValue(1) Then

			' When formSeq is ConstantHashValue(1), the col15 slot holds a label, not a button.
			' The kind of definition stored in that slot depends on formSeq.
			gvar(col15) = OBJsys.BuildLabelWithCount(ChlidFormNames(ConstantTable2.ConstantHashValue(1)), Hrow, ConstantTable2.ConstantHashValue(0))
			OBJsys.Indent()

			' Slot ConstantHashValue(221) is written only in this branch, at Hrow + forms_new.
			' That is the same offset the other branch passes to the col15 button as its Hrow and
			' forms_new arguments.
			gvar(ConstantTable2.ConstantHashValue(221)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2635750), Hrow + forms_new, ConstantTable2.ConstantHashValue(0))

			' var equals ChlidFormNames(ConstantHashValue(1)) because both read the same
			' StringTable entry. Captions built from var in this case carry the child name without
			' the prefix added in the other branch.
			var = StringTable.GetString(2595020)
		Else
			' Only this branch indexes ChlidFormNames by formSeq. The ConstantHashValue(1) branch
			' reads a fixed slot, so an out-of-range formSeq fails only on this path.
			var = StringTable.GetString(2624002) & ChlidFormNames(formSeq)

			' msg1 opens the tooltip, and the closing StringTable entry is appended after the
			' ComposeText result.
			Dim msg1 As String = StringTable.GetString(2624123)
			' The tip lists the gvar indices of the range field and the two option buttons, joined
			' by a separator and passed through ComposeText. The tip text therefore follows whatever slot
			' numbers the caller passes in.
			Dim tipText As String = msg1 & OBJsys.ComposeText(GvsColumn.ToString() & StringTable.GetString(2623276) & Column10.ToString() & StringTable.GetString(2623276) & Column14.ToString(), "") & StringTable.GetString(2623278)

			' forms_column, taken from myColumn, is the column argument here. The last three
			' arguments reuse col6, Hrow and forms_new, the same inputs that derive col9 and col8,
			' so this button's geometry moves with the header rows.
			gvar(col15) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2623269) & var & StringTable.GetString(2623252) & ChlidFormNames(formSeq), frmType, ConstantTable2.ConstantHashValue(199), forms_column, tipText, col6, Hrow, forms_new)
			OBJsys.Indent()
		End If

		Dim txt_col1 As Integer
		' When formSeq is ConstantHashValue(1), the range field takes its column from myColumn's
		' second entry. Every other formSeq takes the third.
		If formSeq = ConstantTable2.ConstantHashValue(1) Then
			' child_Col goes with the label branch and var_Col1 with the button branch. The range
			' field's column therefore follows the same formSeq split as the col15 slot.
			txt_col1 = child_Col
		Else
			txt_col1 = var_Col1
		End If

		' The range field sits at col8 with height col5. That is the same row the col8 captions
		' above are placed against.
		gvar(GvsColumn) = OBJsys.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(118), PASS_2025.Enums._RangeType), StringTable.GetString(2623269) & var & StringTable.GetString(2623336), msg, ConstantTable2.ConstantHashValue(3927), txt_col1, "", col5, col8, ConstantTable2.ConstantHashValue(1))

		' Column10 and Column14 share row4 and height col4, so they are laid out on one row.
		gvar(Column10) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2623269) & var & StringTable.GetString(2623327), StringTable.GetString(2635750), ConstantTable2.ConstantHashValue(3928), ConstantTable2.ConstantHashValue(3933), "", col4, row4, child_form)

		' Column14 differs from Column10 only in its StringTable texts and its two constant
		' arguments. Both captions start with the same prefix followed by var, so both follow the
		' formSeq split made at the col15 step.
		gvar(Column14) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2623269) & var & StringTable.GetString(2623408), StringTable.GetString(2623393), ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(269), "", col4, row4, child_form)

		' Both branches above call Indent, so this Unindent always has a matching call.
		OBJsys.Unindent()

	End Sub

	''' <summary>
	''' This uses the same geometry, gvar slots and formSeq rules as BuildPrimaryControls; only the
	''' StringTable entries differ. A position change made in one method is not carried into the
	''' other.
	''' </summary>
	Private Sub BuildSecondaryControls(formSeq As Integer, ByVal myColumn() As Integer, ByVal FormNames() As String, Column10 As Integer, Column14 As Integer, col15 As Integer, GvsColumn As Integer, Column6 As Integer, ByRef gvar() As String, ByRef OBJsys As PanelLayoutHelper.PanelState)

		' As in BuildPrimaryControls, these reads throw on a short myColumn before gvar or OBJsys
		' is touched.
		Dim forms_column As Integer = myColumn(ConstantTable2.ConstantHashValue(0))
		Dim child_Col As Integer = myColumn(ConstantTable2.ConstantHashValue(1))
		Dim var_Col1 As Integer = myColumn(ConstantTable2.ConstantHashValue(2))

		Dim master As String = FormNames(ConstantTable2.ConstantHashValue(0))
		Dim Line_Col As String = FormNames(ConstantTable2.ConstantHashValue(1))
		Dim nxthdr As String = FormNames(ConstantTable2.ConstantHashValue(2))

		' The same six ConstantHashValue indices as in BuildPrimaryControls feed the geometry, so
		' col9, col8 and row2 expand to the same sums here.
		Dim child_form As Integer = ConstantTable2.ConstantHashValue(12)
		Dim forms_new As Integer = ConstantTable2.ConstantHashValue(89)
		Dim col4 As Integer = ConstantTable2.ConstantHashValue(149)
		Dim col5 As Integer = ConstantTable2.ConstantHashValue(160)
		Dim col6 As Integer = ConstantTable2.ConstantHashValue(206)
		Dim col7 As Integer = ConstantTable2.ConstantHashValue(19)

		Dim Hrow As Integer = col7
		Dim col9 As Integer = Hrow + forms_new - ConstantTable2.ConstantHashValue(7)
		Dim col8 As Integer = col9 + col6 + ConstantTable2.ConstantHashValue(4)
		Dim row2 As Integer = col8 + col5 + ConstantTable2.ConstantHashValue(15)
		Dim row4 As Integer = row2
		' StartDate is one col4 height plus ConstantHashValue(15) below row2, the same formula
		' BuildTertiaryControls uses for its first date row.
		Dim StartDate As Integer = row2 + col4 + ConstantTable2.ConstantHashValue(15)

		Dim msg As String
		' msg is selected exactly as in BuildPrimaryControls: ConstantHashValue(1),
		' ConstantHashValue(2), then everything else.
		Select Case formSeq
			Case ConstantTable2.ConstantHashValue(1)
				msg = master
			Case ConstantTable2.ConstantHashValue(2)
				msg = Line_Col
			Case Else
				msg = nxthdr
		End Select

		' The header is gated on ConstantHashValue(1) as in the primary layout. Here slot
		' ConstantHashValue(386) receives text instead of empty text, and that text is the same
		' entry used for slot ConstantHashValue(177).
		If formSeq = ConstantTable2.ConstantHashValue(1) Then
			gvar(ConstantTable2.ConstantHashValue(316)) = OBJsys.BuildLabelSizedSimple("", col7)
			OBJsys.Indent()
			gvar(ConstantTable2.ConstantHashValue(177)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2621720), col9)
			gvar(ConstantTable2.ConstantHashValue(743)) = OBJsys.BuildLabelSizedSimple("", col8 - ConstantTable2.ConstantHashValue(12))
			gvar(ConstantTable2.ConstantHashValue(386)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2621720), row2)
			gvar(ConstantTable2.ConstantHashValue(360)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2623455), row2)
			gvar(ConstantTable2.ConstantHashValue(364)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2623455), row2)
			OBJsys.Unindent()
			gvar(ConstantTable2.ConstantHashValue(77)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2621686), col7)
			OBJsys.Indent()
			gvar(ConstantTable2.ConstantHashValue(740)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2621636), col9)
			gvar(ConstantTable2.ConstantHashValue(1528)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2623425), col8 - ConstantTable2.ConstantHashValue(12))
			gvar(ConstantTable2.ConstantHashValue(1550)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2621476), row2)
			gvar(ConstantTable2.ConstantHashValue(1105)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2623457), row2)
			gvar(ConstantTable2.ConstantHashValue(416)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2623457), row2)
			gvar(ConstantTable2.ConstantHashValue(1370)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2623457), row2)
			OBJsys.Unindent()
		End If

		' Sized and filled at the same indices as in BuildPrimaryControls, so the same formSeq
		' values index it without throwing.
		Dim ChlidFormNames(ConstantTable2.ConstantHashValue(31) - 1) As String
		ChlidFormNames(ConstantTable2.ConstantHashValue(0)) = ""
		ChlidFormNames(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2621820)
		ChlidFormNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2621798)
		ChlidFormNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2621880)
		ChlidFormNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2621873)
		ChlidFormNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2621868)
		ChlidFormNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2621861)
		ChlidFormNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2621863)
		ChlidFormNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2621854)
		ChlidFormNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2621845)
		ChlidFormNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2621830)
		ChlidFormNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2621925)

		Dim frmType As String
		' The first text here is also the Column10 button's second argument and the text of the
		' ConstantHashValue(221) count label, as in the primary layout.
		If formSeq <= ConstantTable2.ConstantHashValue(12) Then
			frmType = StringTable.GetString(2621902)
		Else
			frmType = StringTable.GetString(2628398)
		End If

		Dim var As String
		' The same split as the primary layout: a count label and no tooltip for
		' ConstantHashValue(1), and a button with a tooltip for every other formSeq.
		If formSeq = ConstantTable2.ConstantHashValue(1) Then

			gvar(col15) = OBJsys.BuildLabelWithCount(ChlidFormNames(ConstantTable2.ConstantHashValue(1)), Hrow, ConstantTable2.ConstantHashValue(0))
			OBJsys.Indent()

			gvar(ConstantTable2.ConstantHashValue(221)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2621902), Hrow + forms_new, ConstantTable2.ConstantHashValue(0))

			' This is the same StringTable entry stored in ChlidFormNames(ConstantHashValue(1)),
			' so var matches the col15 label text.
			var = StringTable.GetString(2621820)
		Else
			var = StringTable.GetString(2628361) & ChlidFormNames(formSeq)

			' msg1 opens the tooltip. The three caller indices follow in the same order as in
			' BuildPrimaryControls, joined by one repeated separator entry.
			Dim msg1 As String = StringTable.GetString(2628359)
			Dim tipText As String = msg1 & OBJsys.ComposeText(GvsColumn.ToString() & StringTable.GetString(2628419) & Column10.ToString() & StringTable.GetString(2628419) & Column14.ToString(), "") & StringTable.GetString(2648597)

			' The opening StringTable entry of this caption also opens the range field, Column10
			' and Column14 captions. All four share one prefix followed by var.
			gvar(col15) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2648700) & var & StringTable.GetString(2648664) & ChlidFormNames(formSeq), frmType, ConstantTable2.ConstantHashValue(199), forms_column, tipText, col6, Hrow, forms_new)
			OBJsys.Indent()
		End If

		Dim txt_col1 As Integer
		' The range field's column is chosen from myColumn exactly as in BuildPrimaryControls.
		If formSeq = ConstantTable2.ConstantHashValue(1) Then
			txt_col1 = child_Col
		Else
			txt_col1 = var_Col1
		End If

		' The range field again gets height col5 at col8, with ConstantHashValue(1) as its last
		' argument.
		gvar(GvsColumn) = OBJsys.BuildRangeButtonText(CType(ConstantTable2.ConstantHashValue(118), PASS_2025.Enums._RangeType), StringTable.GetString(2648700) & var & StringTable.GetString(2648654), msg, ConstantTable2.ConstantHashValue(3927), txt_col1, "", col5, col8, ConstantTable2.ConstantHashValue(1))

		' Column10 passes ConstantHashValue(3929) in the position where BuildPrimaryControls
		' passes ConstantHashValue(3933). The two layouts differ here in more than their text.
		gvar(Column10) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2648700) & var & StringTable.GetString(2648729), StringTable.GetString(2621902), ConstantTable2.ConstantHashValue(3928), ConstantTable2.ConstantHashValue(3929), "", col4, row4, child_form)

		' Column14 keeps the primary constants ConstantHashValue(3930) and ConstantHashValue(269)
		' and shares row4 with Column10.
		gvar(Column14) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2648700) & var & StringTable.GetString(2648821), StringTable.GetString(2648774), ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(269), "", col4, row4, child_form)

		' This Unindent pairs with the Indent opened at the col15 step. The caption block closed
		' its own Indents.
		OBJsys.Unindent()

	End Sub


	''' <summary>
	''' This extends the layout with four date-related slots. Header captions and count labels are
	''' written only when formSeq equals ConstantHashValue(2). ChlidFormNames is sized
	''' ConstantHashValue(48) here and also fills ConstantHashValue(31), so that index is valid in
	''' this method but not in the primary or secondary ones.
	''' </summary>
	Private Sub BuildTertiaryControls(formSeq As Integer, ByVal myColumn() As Integer, ByVal FormNames() As String, Column10 As Integer, Column14 As Integer, col15 As Integer, GvsColumn As Integer, Column6 As Integer, Column14_DATES As Integer, col15_DATES As Integer, GvsColumn_DATES As Integer, Column6_DATES As Integer, ByRef gvar() As String, ByRef OBJsys As PanelLayoutHelper.PanelState)

		' Four myColumn entries are read, so myColumn must also have an entry at
		' ConstantHashValue(12), beyond the three that the primary and secondary layouts need.
		Dim forms_column As Integer = myColumn(ConstantTable2.ConstantHashValue(0))
		Dim child_Col As Integer = myColumn(ConstantTable2.ConstantHashValue(1))
		Dim var_Col1 As Integer = myColumn(ConstantTable2.ConstantHashValue(2))
		Dim var_col As Integer = myColumn(ConstantTable2.ConstantHashValue(12))

		Dim master As String = FormNames(ConstantTable2.ConstantHashValue(0))
		Dim Line_Col As String = FormNames(ConstantTable2.ConstantHashValue(1))
		Dim nxthdr As String = FormNames(ConstantTable2.ConstantHashValue(2))
		' FormNames must likewise have an entry at ConstantHashValue(12), or this read throws
		' before any slot is written.
		Dim fields As String = FormNames(ConstantTable2.ConstantHashValue(12))

		Dim child_form As Integer = ConstantTable2.ConstantHashValue(12)
		' forms_new, col4 and col5 take different values here than in the primary layout, so every
		' derived row lands elsewhere even though the formulas match.
		Dim forms_new As Integer = ConstantTable2.ConstantHashValue(32)


		' col4 and col5 read the same constant. The GvsColumn control at col8 and every date-row
		' button therefore receive the same height argument.
		Dim col4 As Integer = ConstantTable2.ConstantHashValue(137)
		Dim col5 As Integer = ConstantTable2.ConstantHashValue(137)
		Dim col6 As Integer = ConstantTable2.ConstantHashValue(206)
		Dim col7 As Integer = ConstantTable2.ConstantHashValue(19)

		' Hrow is fixed at col7 = ConstantHashValue(19). BuildSummaryControls takes its origin
		' from OBJsys instead.
		Dim Hrow As Integer = col7
		Dim col9 As Integer = Hrow + forms_new - ConstantTable2.ConstantHashValue(7)
		Dim col8 As Integer = col9 + col6 + ConstantTable2.ConstantHashValue(4)
		Dim row2 As Integer = col8 + col5 + ConstantTable2.ConstantHashValue(15)
		Dim row4 As Integer = row2
		' StartDate and row3 each sit one col4 height plus a gap below the previous row. Date
		' controls and captions are placed on these rows.
		Dim StartDate As Integer = row2 + col4 + ConstantTable2.ConstantHashValue(15)
		' With col4 equal to col5, row2 = col8 + (col4 + ConstantHashValue(15)). StartDate then
		' adds one more step and row3 adds a second, so row3 = col8 + 3 × (col4 +
		' ConstantHashValue(15)).
		Dim row3 As Integer = StartDate + col4 + ConstantTable2.ConstantHashValue(15)
		Dim row5 As Integer = row3 + col4 + ConstantTable2.ConstantHashValue(15)
		' dtl_row equals row2, so Column10, Column14 and col15_DATES all start on the same row.
		Dim dtl_row As Integer = row2

		Dim grp As String

		' The header is gated on ConstantHashValue(2) here, not ConstantHashValue(1). A formSeq
		' that draws the primary header draws no header in this layout.
		If formSeq = ConstantTable2.ConstantHashValue(2) Then
			gvar(ConstantTable2.ConstantHashValue(316)) = OBJsys.BuildLabelSizedSimple("", col7)
			OBJsys.Indent()
			gvar(ConstantTable2.ConstantHashValue(177)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2653249), col9)
			gvar(ConstantTable2.ConstantHashValue(743)) = OBJsys.BuildLabelSizedSimple("", col8 - ConstantTable2.ConstantHashValue(12))
			' The first caption group ends with a single row2 caption here, where the primary
			' layout has three.
			gvar(ConstantTable2.ConstantHashValue(386)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2647479), row2)
			OBJsys.Unindent()
			gvar(ConstantTable2.ConstantHashValue(77)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2653394), col7)
			OBJsys.Indent()
			gvar(ConstantTable2.ConstantHashValue(740)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2653416), col9)
			gvar(ConstantTable2.ConstantHashValue(1528)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2647659), col8 - ConstantTable2.ConstantHashValue(12))
			gvar(ConstantTable2.ConstantHashValue(1550)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2653399), row2)
			gvar(ConstantTable2.ConstantHashValue(1105)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2653374), row2)
			gvar(ConstantTable2.ConstantHashValue(1370)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2653374), row2)
			' Slots ConstantHashValue(1850) and (2038) get the same text at StartDate. That is the
			' row where Column14_DATES and GvsColumn_DATES are placed.
			gvar(ConstantTable2.ConstantHashValue(1850)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2647559), StartDate)
			gvar(ConstantTable2.ConstantHashValue(2038)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2647559), StartDate)
			' This row2 caption shares its row with col15_DATES, Column10 and Column14.
			gvar(ConstantTable2.ConstantHashValue(3173)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2647382), row2)
			gvar(ConstantTable2.ConstantHashValue(3197)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2653439), StartDate)
			' Slot ConstantHashValue(2043) is the only caption on row3, the row where
			' Column6_DATES is placed.
			gvar(ConstantTable2.ConstantHashValue(2043)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2653266), row3)
			OBJsys.Unindent()
		End If

		' The larger size lets formSeq reach slot ConstantHashValue(31). Any formSeq at or beyond
		' ConstantHashValue(48) still throws when grp is built.
		Dim ChlidFormNames(ConstantTable2.ConstantHashValue(48) - 1) As String
		ChlidFormNames(ConstantTable2.ConstantHashValue(0)) = ""
		ChlidFormNames(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2653491)
		ChlidFormNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2653478)
		ChlidFormNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2641530)
		ChlidFormNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2641509)
		ChlidFormNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2641511)
		ChlidFormNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2638745)
		ChlidFormNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2638749)
		ChlidFormNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2638737)
		ChlidFormNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2638739)
		ChlidFormNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2638734)
		ChlidFormNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2645051)
		ChlidFormNames(ConstantTable2.ConstantHashValue(31)) = StringTable.GetString(2645090)

		Dim frmType As String
		' The first text is also the second argument of Column10 and Column6_DATES, so those
		' buttons match frmType for low formSeq values.
		If formSeq <= ConstantTable2.ConstantHashValue(12) Then
			frmType = StringTable.GetString(2645149)
		Else
			frmType = StringTable.GetString(2665492)
		End If

		' When formSeq is 0, the col15 button and its Indent are skipped and grp stays unset. The &
		' concatenations below then treat grp as empty text.
		If formSeq <> 0 Then
			' grp carries the prefixed child name. It becomes the middle part of every button
			' caption written after this point, including the six date and grid buttons.
			grp = StringTable.GetString(2665564) & ChlidFormNames(formSeq)

			' msg1 opens a tooltip that lists every caller index except col15 and Column6.
			Dim msg1 As String = StringTable.GetString(2665553)
			' The tip lists seven gvar indices in this order. Reordering the parameters or the
			' concatenation changes the tip text.
			Dim tipText As String = msg1 & OBJsys.ComposeText(GvsColumn.ToString() & StringTable.GetString(2665557) & Column10.ToString() & StringTable.GetString(2665557) & Column14.ToString() & StringTable.GetString(2665557) & Column14_DATES.ToString() & StringTable.GetString(2665557) & col15_DATES.ToString() & StringTable.GetString(2665557) & GvsColumn_DATES.ToString() & StringTable.GetString(2665557) & Column6_DATES.ToString(), "") & StringTable.GetString(2665642)

			' The column for this button comes from ConstantHashValue(3935), not from
			' forms_column, so myColumn does not affect it here.
			gvar(col15) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2665675) & grp & StringTable.GetString(2665679) & ChlidFormNames(formSeq), frmType, ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(3935), tipText, col6, Hrow, forms_new)
			OBJsys.Indent()
		End If

		' These count labels mirror the caption rows used above: StartDate, row2 twice, then row3
		' twice.
		If formSeq = ConstantTable2.ConstantHashValue(2) Then
			' Slot ConstantHashValue(218) is written only here. Slot ConstantHashValue(731) uses a
			' different StringTable entry from the other four count labels.
			gvar(ConstantTable2.ConstantHashValue(218)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2665781), StartDate, ConstantTable2.ConstantHashValue(0))
			gvar(ConstantTable2.ConstantHashValue(728)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2665781), row2, ConstantTable2.ConstantHashValue(0))
			gvar(ConstantTable2.ConstantHashValue(729)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2665781), row2, ConstantTable2.ConstantHashValue(0))
			gvar(ConstantTable2.ConstantHashValue(730)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2665781), row3, ConstantTable2.ConstantHashValue(0))
			gvar(ConstantTable2.ConstantHashValue(731)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2664052), row3, ConstantTable2.ConstantHashValue(0))
		End If

		' GvsColumn is built with BuildButtonSimple here, not BuildRangeButtonText, and its column
		' comes from ConstantHashValue(3936). That is why this method has no txt_col1 choice.
		gvar(GvsColumn) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2665675) & grp & StringTable.GetString(2670442), StringTable.GetString(2670416), ConstantTable2.ConstantHashValue(3927), ConstantTable2.ConstantHashValue(3936), "", col5, col8, ConstantTable2.ConstantHashValue(1))

		' Column10 and Column14 take their rows from dtl_row and use constants
		' ConstantHashValue(3937) and (3938), which BuildSummaryControls also passes in these
		' positions.
		gvar(Column10) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2665675) & grp & StringTable.GetString(2668675), StringTable.GetString(2645149), ConstantTable2.ConstantHashValue(3928), ConstantTable2.ConstantHashValue(3937), "", col4, dtl_row, child_form)

		gvar(Column14) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2665675) & grp & StringTable.GetString(2667391), StringTable.GetString(2667367), ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(3938), "", col4, dtl_row, child_form)

		' Column14_DATES and GvsColumn_DATES are both placed at StartDate, below the row2 buttons,
		' with the col4 height.
		gvar(Column14_DATES) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2665675) & grp & StringTable.GetString(2667349), StringTable.GetString(2667453), ConstantTable2.ConstantHashValue(3939), ConstantTable2.ConstantHashValue(3940), "", col4, StartDate, child_form)

		' col15_DATES shares ConstantHashValue(3932) with GvsColumn_DATES, but it sits one row
		' higher, on row2.
		gvar(col15_DATES) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2665675) & grp & StringTable.GetString(2668637), StringTable.GetString(2668609), ConstantTable2.ConstantHashValue(3932), ConstantTable2.ConstantHashValue(3941), "", col4, row2, child_form)

		gvar(GvsColumn_DATES) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2665675) & grp & StringTable.GetString(2668901), StringTable.GetString(2668986), ConstantTable2.ConstantHashValue(3932), ConstantTable2.ConstantHashValue(3942), "", col4, StartDate, child_form)

		' Column6_DATES is ConstantHashValue(4) shorter than the other buttons and sits alone on
		' row3.
		gvar(Column6_DATES) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2665675) & grp & StringTable.GetString(2670508), StringTable.GetString(2645149), ConstantTable2.ConstantHashValue(3598), ConstantTable2.ConstantHashValue(3943), "", col4 - ConstantTable2.ConstantHashValue(4), row3, child_form)

		OBJsys.Unindent()

	End Sub

	''' <summary>
	''' This follows the tertiary layout but with fewer date slots. Its vertical origin comes from
	''' OBJsys.CurrentHeight rather than a fixed constant.
	''' </summary>
	Private Sub BuildSummaryControls(formSeq As Integer, ByVal myColumn() As Integer, ByVal FormNames() As String, Column10 As Integer, Column14 As Integer, col15 As Integer, GvsColumn As Integer, Column6 As Integer, Column14_DATES As Integer, col15_DATES As Integer, ByRef gvar() As String, ByRef OBJsys As PanelLayoutHelper.PanelState)

		Dim var As String

		' As in BuildTertiaryControls, myColumn needs an entry at ConstantHashValue(12), or this
		' read throws.
		Dim forms_column As Integer = myColumn(ConstantTable2.ConstantHashValue(0))
		Dim child_Col As Integer = myColumn(ConstantTable2.ConstantHashValue(1))
		Dim var_Col1 As Integer = myColumn(ConstantTable2.ConstantHashValue(2))
		Dim var_col As Integer = myColumn(ConstantTable2.ConstantHashValue(12))

		Dim master As String = FormNames(ConstantTable2.ConstantHashValue(0))
		Dim Line_Col As String = FormNames(ConstantTable2.ConstantHashValue(1))
		Dim nxthdr As String = FormNames(ConstantTable2.ConstantHashValue(2))
		' FormNames also needs an entry at ConstantHashValue(12) here.
		Dim fields As String = FormNames(ConstantTable2.ConstantHashValue(12))

		Dim child_form As Integer = ConstantTable2.ConstantHashValue(12)
		' forms_new, col4, col5 and col6 take the tertiary values. Every row below is therefore
		' the tertiary row shifted by CurrentHeight - ConstantHashValue(19).
		Dim forms_new As Integer = ConstantTable2.ConstantHashValue(32)


		Dim col4 As Integer = ConstantTable2.ConstantHashValue(137)
		Dim col5 As Integer = ConstantTable2.ConstantHashValue(137)
		Dim col6 As Integer = ConstantTable2.ConstantHashValue(206)
		' Every row below is derived from col7, so the whole block moves with CurrentHeight.
		Dim col7 As Integer = OBJsys.CurrentHeight

		' col7 is an Integer copy taken once. Labels and buttons built later in this method do not
		' move the rows computed from it.
		Dim Hrow As Integer = col7
		Dim col9 As Integer = Hrow + forms_new - ConstantTable2.ConstantHashValue(7)
		Dim col8 As Integer = col9 + col6 + ConstantTable2.ConstantHashValue(4)
		Dim row2 As Integer = col8 + col5 + ConstantTable2.ConstantHashValue(15)
		Dim row4 As Integer = row2
		' With row3 equal to row2, StartDate is the only row below the Column10/Column14 row.
		Dim StartDate As Integer = row2 + col4 + ConstantTable2.ConstantHashValue(15)
		' row3 equals row2 here, whereas in BuildTertiaryControls it is two rows lower. Column10
		' and Column14 therefore sit on row2.
		Dim row3 As Integer = row2

		' The header is gated on ConstantHashValue(2), as in BuildTertiaryControls, so formSeq
		' ConstantHashValue(1) draws none here.
		If formSeq = ConstantTable2.ConstantHashValue(2) Then
			gvar(ConstantTable2.ConstantHashValue(316)) = OBJsys.BuildLabelSizedSimple("", col7)
			OBJsys.Indent()
			gvar(ConstantTable2.ConstantHashValue(177)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657738), col9)
			gvar(ConstantTable2.ConstantHashValue(743)) = OBJsys.BuildLabelSizedSimple("", col8 - ConstantTable2.ConstantHashValue(12))
			OBJsys.Unindent()
			gvar(ConstantTable2.ConstantHashValue(77)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657054), col7)
			OBJsys.Indent()
			gvar(ConstantTable2.ConstantHashValue(740)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657722), col9)
			gvar(ConstantTable2.ConstantHashValue(1528)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657059), col8 - ConstantTable2.ConstantHashValue(12))
			' Slot ConstantHashValue(416) is placed at col8 - ConstantHashValue(12) here, while
			' the primary layout puts it on row2.
			gvar(ConstantTable2.ConstantHashValue(416)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657620), col8 - ConstantTable2.ConstantHashValue(12))
			gvar(ConstantTable2.ConstantHashValue(1550)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657253), row2)
			gvar(ConstantTable2.ConstantHashValue(1105)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657394), row2)
			gvar(ConstantTable2.ConstantHashValue(1370)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657394), row2)
			' Slot ConstantHashValue(2043) sits at StartDate here, one row above where
			' BuildTertiaryControls places it. It shares that row with Column14_DATES.
			gvar(ConstantTable2.ConstantHashValue(2043)) = OBJsys.BuildLabelSizedSimple(StringTable.GetString(2657335), StartDate)
			OBJsys.Unindent()
		End If

		' This table has the same size and filled indices as the tertiary one, with different
		' StringTable entries.
		Dim ChlidFormNames(ConstantTable2.ConstantHashValue(48) - 1) As String
		ChlidFormNames(ConstantTable2.ConstantHashValue(0)) = ""
		ChlidFormNames(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2657225)
		ChlidFormNames(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2655662)
		ChlidFormNames(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2655643)
		ChlidFormNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2656022)
		ChlidFormNames(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2656171)
		ChlidFormNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2656173)
		ChlidFormNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2656175)
		ChlidFormNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2656165)
		ChlidFormNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2654242)
		ChlidFormNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2661836)
		ChlidFormNames(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2662081)
		ChlidFormNames(ConstantTable2.ConstantHashValue(31)) = StringTable.GetString(2662087)

		Dim frmType As String
		' The first text is also the second argument of Column10 and Column14_DATES, mirroring the
		' tertiary pairing.
		If formSeq <= ConstantTable2.ConstantHashValue(12) Then
			frmType = StringTable.GetString(2662205)
		Else
			frmType = StringTable.GetString(2662207)
		End If

		' When formSeq is 0, var stays unset and the concatenations below treat it as empty text.
		If formSeq <> 0 Then
			' var plays the role grp plays in BuildTertiaryControls and prefixes the child name
			' for every later caption.
			var = StringTable.GetString(2662193) & ChlidFormNames(formSeq)

			Dim msg1 As String = StringTable.GetString(2662306)
			' The index order here differs from BuildTertiaryControls: col15_DATES comes second.
			Dim tipText As String = msg1 & OBJsys.ComposeText(GvsColumn.ToString() & StringTable.GetString(2662310) & col15_DATES.ToString() & StringTable.GetString(2662310) & Column10.ToString() & StringTable.GetString(2662310) & Column14.ToString() & StringTable.GetString(2662310) & Column14_DATES.ToString(), "") & StringTable.GetString(2662296)

			' The column here comes from ConstantHashValue(425), while BuildTertiaryControls uses
			' ConstantHashValue(3935).
			gvar(col15) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2660371) & var & StringTable.GetString(2660375) & ChlidFormNames(formSeq), frmType, ConstantTable2.ConstantHashValue(199), ConstantTable2.ConstantHashValue(425), tipText, col6, Hrow, forms_new)
			OBJsys.Indent()
		End If

		If formSeq = ConstantTable2.ConstantHashValue(2) Then
			' Four count labels are written, two on row2 and two on StartDate. Slot
			' ConstantHashValue(218) is not written in this layout.
			gvar(ConstantTable2.ConstantHashValue(728)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2660477), row2, ConstantTable2.ConstantHashValue(0))
			gvar(ConstantTable2.ConstantHashValue(729)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2660477), row2, ConstantTable2.ConstantHashValue(0))
			gvar(ConstantTable2.ConstantHashValue(730)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2660477), StartDate, ConstantTable2.ConstantHashValue(0))
			gvar(ConstantTable2.ConstantHashValue(731)) = OBJsys.BuildLabelWithCount(StringTable.GetString(2660694), StartDate, ConstantTable2.ConstantHashValue(0))
		End If

		' GvsColumn and col15_DATES are both placed at col8 with height col5, so they occupy the
		' same vertical position.
		gvar(GvsColumn) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2660371) & var & StringTable.GetString(2659625), StringTable.GetString(2659705), ConstantTable2.ConstantHashValue(3086), ConstantTable2.ConstantHashValue(3936), "", col5, col8, ConstantTable2.ConstantHashValue(1))

		' col15_DATES copies GvsColumn's col5, col8 and ConstantHashValue(1) arguments. It shares
		' ConstantHashValue(3598) with Column14_DATES and has its own column constant,
		' ConstantHashValue(3944).
		gvar(col15_DATES) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2660371) & var & StringTable.GetString(2682089), StringTable.GetString(2682072), ConstantTable2.ConstantHashValue(3598), ConstantTable2.ConstantHashValue(3944), "", col5, col8, ConstantTable2.ConstantHashValue(1))

		' Column10 is placed on row3, which holds row2's value. Its constants
		' ConstantHashValue(3928) and (3937) match the tertiary Column10.
		gvar(Column10) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2660371) & var & StringTable.GetString(2659736), StringTable.GetString(2662205), ConstantTable2.ConstantHashValue(3928), ConstantTable2.ConstantHashValue(3937), "", col4, row3, child_form)

		' Column14 shares row3 and col4 with Column10 and keeps the tertiary constants
		' ConstantHashValue(3930) and (3938).
		gvar(Column14) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2660371) & var & StringTable.GetString(2659672), StringTable.GetString(2659752), ConstantTable2.ConstantHashValue(3930), ConstantTable2.ConstantHashValue(3938), "", col4, row3, child_form)

		' This button is ConstantHashValue(4) shorter than col4 and is the only control placed on
		' StartDate.
		gvar(Column14_DATES) = OBJsys.BuildButtonSimple(CType(ConstantTable2.ConstantHashValue(7), PASS_2025.Enums._ButtonType), StringTable.GetString(2660371) & var & StringTable.GetString(2659756), StringTable.GetString(2662205), ConstantTable2.ConstantHashValue(3598), ConstantTable2.ConstantHashValue(3943), "", col4 - ConstantTable2.ConstantHashValue(4), StartDate, child_form)

		OBJsys.Unindent()

	End Sub

End Module
