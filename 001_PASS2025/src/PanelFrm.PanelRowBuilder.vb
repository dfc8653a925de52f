' Builds the controls for one row of a layout panel from the settings in PanelItems(index), with
' the numeric kind choosing which set of controls the row gets. Each branch creates Windows Forms
' controls and stores them in the form's per-row arrays (Textbox1, Combobox1, Button1 and the
' rest) under the same index. It places them relative to leftEdge, offset and boxWidth, copies
' tag, tab order and disabled state from the item, adds them to LayoutPanel1(panel) and attaches
' the form's handlers. Many branches first call AddRowLabel for the caption, and every call,
' whatever the kind, ends in CompleteRow. Some branches also change PanelItems(index).Active,
' FirstLinkIndex or the form's own Tag.
Partial Public Class PanelFrm
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Creates one row's controls. panel picks the LayoutPanel1 container and index picks the slot in
  ''' PanelItems and in every control array a branch writes, so both must already be in range or an
  ''' IndexOutOfRangeException is raised. Each array slot the branch fills is overwritten with a new
  ''' control reference. All parameters are ByVal, so the adjustment of leftEdge below stays local
  ''' to this call and the caller's value is untouched.
  ''' </summary>
  Private Sub BuildPanelRow(ByVal panel As Integer, ByVal kind As Integer, ByVal index As Integer, ByVal caption As String, ByVal labelWidth As Integer, ByVal leftEdge As Integer, ByVal offset As Integer, ByVal rowHeight As Integer, ByVal boxWidth As Integer)
    ' Filled by FormNavigator.GetLabelStyle only in the branches that draw their own caption
    ' (check boxes, radio buttons, plain labels, the full-width button and headings). Its Caption,
    ' ColorIndex and BoldFlag fields are read straight after that call.
    Dim labelStyle As PassStructures.NamedRange
    ' Starts at the FontStyle default (Regular) and is changed only when labelStyle.BoldFlag is
    ' exactly -1. Only one branch runs per call, so a bold setting from an earlier row cannot leak
    ' into this one.
    Dim fontStyleValue As FontStyle
    ' Spacing between the tab blocks of consecutive rows: a row's main control gets the item's
    ' TabIndex times tabFactor, and its companions add 1 or 2. For example, an item TabIndex of 3
    ' gives the entry 3·tabFactor, its browse button 3·tabFactor+1 and the next row 4·tabFactor.
    ' The order holds as long as tabFactor is larger than the biggest companion step.
    Dim tabFactor As Integer = ConstantTable2.ConstantHashValue(65)
    ' Set only in the spin-entry and editable-combo-with-browse branches. There it is taken off
    ' both the entry's width and its browse button's left, so the button stays the same gap away
    ' from the narrowed entry.
    Dim browseShift As Integer
    ' Used whenever the caller passes offset 0, which acts as the "not given" marker. A caller
    ' therefore cannot place an entry flush at leftEdge through offset; such kinds ignore offset
    ' altogether.
    Dim defaultOffset As Integer = ConstantTable2.ConstantHashValue(1290)
    ' Subtracted from leftEdge before any branch runs, and also part of headingExtra, so every
    ' position in this method is measured from the pulled-back edge.
    Dim indent As Integer = ConstantTable2.ConstantHashValue(4)
    ' Used only by the underlined heading, whose width is boxWidth plus this amount.
    Dim headingExtra As Integer = indent + ConstantTable2.ConstantHashValue(15)
    ' Scratch array for splitting an item tag; only the branch for kinds 45, 80 and 83 uses it.
    Dim parts() As String
    ' Every branch measures from this pulled-back edge. For example, a caller passing 120 gets
    ' controls positioned from 120 minus indent, plus whatever offset the branch adds.
    leftEdge = leftEdge - indent
    ' One branch runs per call. VB tests the Case lists in order, takes the first match and never
    ' falls through. A kind with an empty Case body, or one that appears in no list, creates
    ' nothing here and only reaches CompleteRow.
    Select Case kind
      ' Kinds 0 and 30 build a multiline note entry with scroll bars and a browse button placed
      ' just right of it.
      Case 0, 30
        ' The caption label is built first at the shifted leftEdge with the full labelWidth. The
        ' entry then sits offset (or defaultOffset) to the right of that same edge.
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        ' Marks the item active for this kind; most other kinds leave PanelItems(index).Active as
        ' it was.
        PanelItems(index).Active = ConstantTable2.ConstantHashValue(1)
        With Textbox1(index)
          .Multiline = ConstantTable2.ConstantHashValue(1)
          .Font = InputTextBox.Font
          ' Horizontal rule shared by most entry kinds. With leftEdge 120 passed in, offset 0
          ' gives Left = 120 − indent + defaultOffset, while offset 150 gives Left = 120 − indent
          ' + 150.
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          ' NumericHelpers.MaxDouble chooses between rowHeight and a table value, and CInt turns
          ' the Double back to Integer. CInt rounds halves to the even neighbour, so a result of
          ' 22.5 becomes 22.
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          .Width = boxWidth
          ' The entry carries the same tag string as its settings item.
          .Tag = PanelItems(index).Tag
          .Visible = ConstantTable2.ConstantHashValue(1)
          .ScrollBars = ConstantTable2.ConstantHashValue(2)
          ' The main control of the row takes the base slot of its tab block; companions take +1
          ' and +2.
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          ' A disabled item greys nothing out by itself: the control is switched off through
          ' Enabled and given a fixed back colour from the table. The test compares Disabled
          ' against a table value, so any other value leaves the control enabled.
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          ' The control is added to the panel only after all its properties are set, and the
          ' handlers are attached after that. Property changes made above therefore never reach
          ' OnNoteTextChanged.
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          AddHandler .TextChanged, AddressOf OnNoteTextChanged
          AddHandler .DoubleClick, AddressOf OnNoteDoubleClick
        End With
        ' Browse button beside the note entry. Its left is the entry's right edge plus a table
        ' gap: with leftEdge 100 after the indent, offset 150 and boxWidth 200, the entry spans
        ' 250 to 450 and the button starts at 450 plus the gap.
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          ' Uses the same offset-or-default choice as the entry, so the button moves with it.
          If offset <> 0 Then
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(1) + offset
          Else
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(1) + defaultOffset
          End If
          .Width = ConstantTable2.ConstantHashValue(458)
          .Height = ConstantTable2.ConstantHashValue(66)
          .Visible = ConstantTable2.ConstantHashValue(1)
          ' This tag comes from the table rather than from the item, so the button's tag differs
          ' from its entry's tag.
          .Tag = ConstantTable2.ConstantHashValue(2032)
          ' Takes the slot right after its entry so Tab moves from the entry to its button.
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          ' The picture is rescaled by MeasureHelper.ScaleImage before it is shown. The image is
          ' set after the button joins the panel, which gives the same final state as setting it
          ' before.
          .Image = MeasureHelper.ScaleImage(My.Resources.Picture113, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          ' OnBrowseButtonClick is shared by every browse-style and image button this method
          ' builds.
          AddHandler .Click, AddressOf OnBrowseButtonClick
        End With
      ' Kinds 1, 40 and 42 build a labelled combo box whose style comes from the table, filled
      ' from the item's ComboList.
      Case 1, 40, 42
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        ' Active is set before the combo exists, unlike the note branch where the box is created
        ' first; either order leaves the same state.
        PanelItems(index).Active = ConstantTable2.ConstantHashValue(1)
        Combobox1(index) = New GALVITRO2.ComboBoxNC
        With Combobox1(index)
          .Font = UnitComboBox.Font
          ' The drop-down style comes from the table; the editable-combo kinds leave this at the
          ' ComboBox default.
          .DropDownStyle = ConstantTable2.ConstantHashValue(2)
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          .Height = rowHeight
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          ' ApplyTrialLock runs before the combo is added and before its handler is attached, so
          ' any change it makes to the combo raises nothing through OnListSelectedIndexChanged.
          If PanelItems(index).TrialDisable Then
            PanelLayoutHelper.ApplyTrialLock(index, PanelItems(index), Me)
          End If
          LayoutPanel1(panel).Controls.Add(Combobox1(index))
          ' The handler is attached before the list is filled below.
          AddHandler .SelectedIndexChanged, AddressOf OnListSelectedIndexChanged
        End With
        ' The items are loaded last, after the handler is attached. If the helper changes the
        ' selection, OnListSelectedIndexChanged runs for this row.
        WindowHelpers.PopulateComboBoxFromArray(Combobox1(index), PanelItems(index).ComboList)
      ' Kind 2 is a self-labelled check box: no AddRowLabel call, because the caption becomes the
      ' box's own text.
      Case 2
        Checkbox1(index) = New GALVITRO2.CheckBoxNC
        With Checkbox1(index)
          .Font = ShowGraphCheckBox.Font
          .Left = leftEdge
          .Width = boxWidth
          ' Looks up caption, colour index and bold flag for this item; the fields are read on the
          ' following lines.
          FormNavigator.GetLabelStyle(PanelItems(index), labelStyle)
          .Text = labelStyle.Caption
          .Tag = PanelItems(index).Tag
          ' The colour is an ARGB integer taken from GlobalState.ColorTable at
          ' labelStyle.ColorIndex, so that index must lie within the table.
          .ForeColor = Color.FromArgb(GlobalState.ColorTable(labelStyle.ColorIndex))
          ' Transparent lets the panel show through, but a disabled item replaces this with the
          ' fixed table colour further down.
          .BackColor = Color.Transparent
          ' Bold is applied only for the exact value -1; any other BoldFlag keeps the Regular
          ' default.
          If labelStyle.BoldFlag = -1 Then
            fontStyleValue = ConstantTable2.ConstantHashValue(1)
          End If
          ' A new Font is built from the current font's family and size with the chosen style,
          ' replacing the one copied from ShowGraphCheckBox.
          .Font = New Font(.Font, fontStyleValue)
          ' With AutoSize on, the check box sizes itself to its text, so the boxWidth set above
          ' does not fix the final width.
          .AutoSize = ConstantTable2.ConstantHashValue(1)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Checkbox1(index))
          ' CheckStateChanged is wired only after the box is on the panel, so the setup above
          ' raises nothing through OnCheckBoxStateChanged.
          AddHandler .CheckStateChanged, AddressOf OnCheckBoxStateChanged
        End With
      ' Kind 3 is a labelled multiline value entry without a browse button or scroll-bar setting.
      ' It shares the OnValueTextChanged and OnValueDoubleClick pair with kinds 8 to 12, 15 and
      ' 32.
      Case 3
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        With Textbox1(index)
          .Multiline = ConstantTable2.ConstantHashValue(1)
          .Font = InputTextBox.Font
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          ' Same minimum-height rule as the other text entries, via MaxDouble and CInt.
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          AddHandler .TextChanged, AddressOf OnValueTextChanged
          AddHandler .DoubleClick, AddressOf OnValueDoubleClick
        End With
      ' Kinds 4 and 41 build an editable combo: DropDownStyle is not set, so the ComboBox default
      ' lets the user type as well as pick.
      Case 4, 41
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        Combobox1(index) = New GALVITRO2.ComboBoxNC
        With Combobox1(index)
          .Font = UnitComboBox.Font
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          .Height = rowHeight
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          ' The trial lock is applied before the combo joins the panel, as in the list-combo
          ' branch.
          If PanelItems(index).TrialDisable Then
            PanelLayoutHelper.ApplyTrialLock(index, PanelItems(index), Me)
          End If
          LayoutPanel1(panel).Controls.Add(Combobox1(index))
          ' Three handlers are attached: text edits, opening the list and closing it each reach a
          ' separate form method.
          AddHandler .TextChanged, AddressOf OnComboTextChanged
          AddHandler .DropDown, AddressOf OnComboBoxChanged
          AddHandler .DropDownClosed, AddressOf OnComboDropDownClosed
        End With
        ' Filled after the handlers are attached, so any text change the fill causes goes through
        ' OnComboTextChanged.
        WindowHelpers.PopulateComboBoxFromArray(Combobox1(index), PanelItems(index).ComboList)
      ' Kinds 5, 13, 31 and 49 build a single-line argument entry with a browse button. The button
      ' gap uses table key 12 instead of key 1 as in the note branch.
      Case 5, 13, 31, 49
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        ' Marks the item active, as for the note and list-combo kinds.
        PanelItems(index).Active = ConstantTable2.ConstantHashValue(1)
        With Textbox1(index)
          .Font = InputTextBox.Font
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          ' This branch's own pair of handlers for text edits and double clicks.
          AddHandler .TextChanged, AddressOf OnArgumentTextChanged
          AddHandler .DoubleClick, AddressOf OnArgumentDoubleClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          If offset <> 0 Then
            ' Button left = entry right edge + table gap. With offset 0 that is leftEdge +
            ' boxWidth + gap + defaultOffset, which keeps it aligned with an entry placed at the
            ' default offset.
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(12) + offset
          Else
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(12) + defaultOffset
          End If
          .Width = ConstantTable2.ConstantHashValue(458)
          .Height = ConstantTable2.ConstantHashValue(66)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(2032)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          ' The image here is set before the button joins the panel; the end state matches the
          ' note branch.
          .Image = MeasureHelper.ScaleImage(My.Resources.Picture113, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnBrowseButtonClick
        End With
        ' A second button is added only when kind equals this table value.
        If kind = ConstantTable2.ConstantHashValue(48) Then
          Button2(index) = New GALVITRO2.ButtonNC
          With Button2(index)
            .Font = CancelButton.Font
            ' Placed from leftEdge and boxWidth with a fixed table distance, ignoring offset and
            ' defaultOffset, so it does not follow the entry when offset changes.
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(102)
            .Width = ConstantTable2.ConstantHashValue(41)
            .Height = ConstantTable2.ConstantHashValue(41)
            .Visible = ConstantTable2.ConstantHashValue(1)
            .Tag = ConstantTable2.ConstantHashValue(568)
            ' Takes the third slot of the row's tab block, after the entry and browse button.
            .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(2)
            If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
              .Enabled = ConstantTable2.ConstantHashValue(0)
            End If
            LayoutPanel1(panel).Controls.Add(Button2(index))
            AddHandler .Click, AddressOf OnButton2Click
          End With
        End If
      ' Kinds 6 and 72 build a stand-alone label with no entry beside it.
      Case 6, 72
        Label1(index) = New GALVITRO2.LabelNC
        With Label1(index)
          .Font = TitleLabel.Font
          .Left = leftEdge
          ' The fixed height is set first, but AutoSize below lets the label resize to its text.
          .Height = ConstantTable2.ConstantHashValue(68)
          FormNavigator.GetLabelStyle(PanelItems(index), labelStyle)
          ' A non-zero LblColor picks the colour through PanelLayoutHelper.GetPanelColor; zero
          ' keeps the new label's default colour.
          If PanelItems(index).LblColor <> 0 Then
            .ForeColor = PanelLayoutHelper.GetPanelColor(PanelItems(index).LblColor)
          End If
          .Text = labelStyle.Caption
          If labelStyle.BoldFlag = -1 Then
            fontStyleValue = ConstantTable2.ConstantHashValue(1)
          End If
          .Font = New Font(.Font, fontStyleValue)
          .AutoSize = ConstantTable2.ConstantHashValue(1)
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            ' Disabling goes through the array slot rather than the With target; both refer to the
            ' same label.
            Label1(index).Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Label1(index))
          ' The comparison with "" is a string comparison, true for any non-empty tag.
          If PanelItems(index).Tag > "" Then
            ' Compares a leading part of the tag, with start and length from the table, against a
            ' string-table entry.
            If Mid(PanelItems(index).Tag, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(3044500) Then
              ' On a match the label takes ModePanel's back colour and is moved to the front of
              ' the panel's z-order, so it draws over overlapping siblings.
              Label1(index).BackColor = ModePanel.BackColor
              .BringToFront()
            End If
          End If
        End With
      ' Kind 7 is a plain single-line labelled entry with one TextChanged handler and no
      ' double-click or browse.
      Case 7
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        With Textbox1(index)
          .Font = InputTextBox.Font
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          AddHandler .TextChanged, AddressOf OnTextBoxChanged
        End With
      ' Kinds 8 to 12 build a value entry with a small square button beside it.
      Case 8, 9, 10, 11, 12
        ' The label is narrowed and pulled left by table amounts. For example, labelWidth 180 and
        ' leftEdge 100 after the indent give a label 180 minus the key-65 value wide, starting at
        ' 100 minus the key-12 value.
        AddRowLabel(panel, index, caption, labelWidth - ConstantTable2.ConstantHashValue(65), leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        With Textbox1(index)
          .Font = InputTextBox.Font
          ' The entry sits exactly at leftEdge; offset and defaultOffset are ignored for these
          ' kinds.
          .Left = leftEdge
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          AddHandler .TextChanged, AddressOf OnValueTextChanged
          AddHandler .DoubleClick, AddressOf OnValueDoubleClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          ' The button starts a table gap after the entry's right edge (leftEdge + boxWidth).
          .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(7)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          ' This table tag differs from the browse-button tag used by the note and argument kinds,
          ' though both reach OnBrowseButtonClick.
          .Tag = ConstantTable2.ConstantHashValue(3173)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnBrowseButtonClick
        End With
      ' Kinds 14 and 21 build a check box plus a coloured picture box and a button that reaches
      ' OnButton1Click.
      Case 14, 21
        Checkbox1(index) = New GALVITRO2.CheckBoxNC
        With Checkbox1(index)
          .Font = ShowGraphCheckBox.Font
          .Left = leftEdge
          ' Fixed height from the table, though AutoSize below lets the box resize to its caption.
          .Height = ConstantTable2.ConstantHashValue(26)
          .Width = boxWidth
          FormNavigator.GetLabelStyle(PanelItems(index), labelStyle)
          .Text = labelStyle.Caption
          .Tag = PanelItems(index).Tag
          .ForeColor = Color.FromArgb(GlobalState.ColorTable(labelStyle.ColorIndex))
          If labelStyle.BoldFlag = -1 Then
            fontStyleValue = ConstantTable2.ConstantHashValue(1)
          End If
          .Font = New Font(.Font, fontStyleValue)
          .AutoSize = ConstantTable2.ConstantHashValue(1)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Checkbox1(index))
          AddHandler .CheckStateChanged, AddressOf OnCheckBoxStateChanged
        End With
        ' The picture box shares leftEdge with the check box and takes the +1 tab slot.
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          .Tag = ConstantTable2.ConstantHashValue(570)
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(87)
          .Width = ConstantTable2.ConstantHashValue(20)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          ' Starting back colour for the swatch; handlers elsewhere may change it.
          .BackColor = Color.Firebrick
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          ' The button is placed a table distance from leftEdge, not from the check box's final
          ' width.
          .Left = leftEdge + ConstantTable2.ConstantHashValue(147)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(752)
          ' The button is third in this row's tab block, after the check box and the swatch.
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(2)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnButton1Click
        End With
      ' Kind 15 builds an active value entry like kinds 8 to 12, but its side button is Button2
      ' and reaches OnButton2Click.
      Case 15
        ' The label uses the same narrowing and leftward shift as kinds 8 to 12.
        AddRowLabel(panel, index, caption, labelWidth - ConstantTable2.ConstantHashValue(65), leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        PanelItems(index).Active = ConstantTable2.ConstantHashValue(1)
        With Textbox1(index)
          .Font = InputTextBox.Font
          .Left = leftEdge
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          AddHandler .TextChanged, AddressOf OnValueTextChanged
          AddHandler .DoubleClick, AddressOf OnValueDoubleClick
        End With
        ' Stored in Button2 rather than Button1, so handlers and later code reach it through that
        ' array.
        Button2(index) = New GALVITRO2.ButtonNC
        With Button2(index)
          .Font = CancelButton.Font
          .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(7)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(568)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button2(index))
          AddHandler .Click, AddressOf OnButton2Click
        End With
      ' Kind 16 builds a small labelled swatch with a button beside it.
      Case 16
        ' The label keeps the full labelWidth but starts a table amount left of leftEdge.
        AddRowLabel(panel, index, caption, labelWidth, leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          .Tag = PanelItems(index).Tag
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(9)
          .Width = ConstantTable2.ConstantHashValue(9)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          ' Starting colour of the swatch for this kind.
          .BackColor = Color.HotPink
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          ' The button sits a table distance from leftEdge.
          .Left = leftEdge + ConstantTable2.ConstantHashValue(20)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          ' Unlike kinds 18 to 20, the button carries the item's tag rather than a table tag.
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnButton1Click
        End With
      ' Kind 17 is a full-width button with no separate label; its text and style come from the
      ' label style.
      Case 17
        Button2(index) = New GALVITRO2.ButtonNC
        With Button2(index)
          .Font = CancelButton.Font
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(102)
          .Width = boxWidth
          .Text = caption
          .Tag = PanelItems(index).Tag
          .Visible = ConstantTable2.ConstantHashValue(1)
          FormNavigator.GetLabelStyle(PanelItems(index), labelStyle)
          ' This overwrites the text set from caption above, so the button shows
          ' labelStyle.Caption.
          .Text = labelStyle.Caption
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .ForeColor = Color.FromArgb(GlobalState.ColorTable(labelStyle.ColorIndex))
          If labelStyle.BoldFlag = -1 Then
            fontStyleValue = ConstantTable2.ConstantHashValue(1)
          End If
          ' The bold rule is the same as for the check boxes: only BoldFlag -1 gives the
          ' non-regular style.
          .Font = New Font(.Font, fontStyleValue)
          LayoutPanel1(panel).Controls.Add(Button2(index))
          AddHandler .Click, AddressOf OnButton2Click
        End With
      ' Kind 18 builds a labelled swatch (dark green at start) with a button a table distance to
      ' its right.
      Case 18
        AddRowLabel(panel, index, caption, labelWidth, leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          ' The swatch carries the item's tag, while its button gets a fixed table tag.
          .Tag = PanelItems(index).Tag
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(88)
          .Width = ConstantTable2.ConstantHashValue(213)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .BackColor = Color.DarkGreen
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          .Left = leftEdge + ConstantTable2.ConstantHashValue(109)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(752)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnButton1Click
        End With
      ' Kinds 19 and 20 build the same controls: a labelled swatch that starts DodgerBlue, a table
      ' tag and a button reaching OnButton1Click.
      Case 19
        AddRowLabel(panel, index, caption, labelWidth, leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          ' Kinds 19 and 20 use a table tag for the swatch instead of the item's tag.
          .Tag = ConstantTable2.ConstantHashValue(570)
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(88)
          .Width = ConstantTable2.ConstantHashValue(213)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .BackColor = Color.DodgerBlue
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          .Left = leftEdge + ConstantTable2.ConstantHashValue(109)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(752)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnButton1Click
        End With
      Case 20
        AddRowLabel(panel, index, caption, labelWidth, leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          .Tag = ConstantTable2.ConstantHashValue(570)
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(88)
          .Width = ConstantTable2.ConstantHashValue(213)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .BackColor = Color.DodgerBlue
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          .Left = leftEdge + ConstantTable2.ConstantHashValue(109)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(752)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnButton1Click
        End With
      ' Kind 22 creates no controls; only CompleteRow runs for it.
      Case 22
      ' Kind 23 builds a labelled brown swatch with a button.
      Case 23
        AddRowLabel(panel, index, caption, labelWidth, leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          ' Falls back to a table tag when the item has no tag, so the swatch always carries some
          ' tag.
          If PanelItems(index).Tag = "" Then
            .Tag = ConstantTable2.ConstantHashValue(570)
          Else
            .Tag = PanelItems(index).Tag
          End If
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(87)
          .Width = ConstantTable2.ConstantHashValue(20)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .BackColor = Color.Brown
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          ' The button is placed with the same table distance as in kinds 14 and 21.
          .Left = leftEdge + ConstantTable2.ConstantHashValue(147)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(752)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnButton1Click
        End With
      ' Kinds 24 and 48 build an image button filling the row, with the item's caption as its
      ' tooltip.
      Case 24, 48
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          .Left = leftEdge
          .Width = boxWidth
          .Height = rowHeight
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          ' VB's Or evaluates both tests. The spreadsheet picture is used when the caption equals
          ' one string entry or contains another at a position past the table value.
          If PanelItems(index).LblCaption = StringTable.GetString(3044563) Or InStr(PanelItems(index).LblCaption, StringTable.GetString(3044558)) > ConstantTable2.ConstantHashValue(0) Then
            .Image = MeasureHelper.ScaleImage(My.Resources.Spreadsheet, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            ' The button is widened by a table amount to make room for the spreadsheet picture.
            .Width = .Width + ConstantTable2.ConstantHashValue(7)
          Else
            ' The other captions are matched in order and the first matching list wins. A caption
            ' in none of the lists leaves the button without an image.
            Select Case PanelItems(index).LblCaption
              Case StringTable.GetString(3044633), StringTable.GetString(3044646), StringTable.GetString(3044710)
                .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage006, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
              Case StringTable.GetString(3044679), StringTable.GetString(3044777), StringTable.GetString(3044787)
                .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage008, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
              Case StringTable.GetString(3044740), StringTable.GetString(3044822), StringTable.GetString(3044851)
                .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage011, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
              Case StringTable.GetString(3044902)
                .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage010, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
              Case StringTable.GetString(3044978), StringTable.GetString(3044981), StringTable.GetString(3045110)
                .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage009, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
              Case StringTable.GetString(3045132), StringTable.GetString(3045142)
                .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage007, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            End Select
          End If
          ' Text and image relation come from the table.
          .TextImageRelation = ConstantTable2.ConstantHashValue(0)
          .ForeColor = Color.Black
          ' The tooltip shows LblCaption, the same text used to pick the image.
          HelpToolTip.SetToolTip(Button1(index), PanelItems(index).LblCaption)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnBrowseButtonClick
          ' Brought to the front so it draws over, and receives clicks ahead of, any overlapping
          ' sibling on the panel.
          Button1(index).BringToFront()
        End With
        ' VB's And evaluates both sides. The index of the first qualifying button is recorded, and
        ' later calls leave it alone once FirstLinkIndex no longer equals the table reset value.
        If kind = ConstantTable2.ConstantHashValue(114) And FirstLinkIndex = ConstantTable2.ConstantHashValue(0) Then
          FirstLinkIndex = index
        End If
      ' Kind 25 is a self-labelled radio button styled like the kind-2 check box.
      Case 25
        RadioButton1(index) = New GALVITRO2.RadioButtonNC
        With RadioButton1(index)
          .Font = ShowGraphCheckBox.Font
          .Left = leftEdge
          .Width = boxWidth
          FormNavigator.GetLabelStyle(PanelItems(index), labelStyle)
          .Text = labelStyle.Caption
          .Tag = PanelItems(index).Tag
          .ForeColor = Color.FromArgb(GlobalState.ColorTable(labelStyle.ColorIndex))
          .BackColor = Color.Transparent
          If labelStyle.BoldFlag = -1 Then
            fontStyleValue = ConstantTable2.ConstantHashValue(1)
          End If
          .Font = New Font(.Font, fontStyleValue)
          .AutoSize = ConstantTable2.ConstantHashValue(1)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(RadioButton1(index))
          ' WinForms raises CheckedChanged both on the button being checked and on the one being
          ' cleared, so OnRadioButtonChanged runs twice when the choice moves within a group.
          AddHandler .CheckedChanged, AddressOf OnRadioButtonChanged
        End With
      ' Kinds 26 to 29 create no controls; only CompleteRow runs for them.
      Case 26
      Case 27
      Case 28
      Case 29
      ' Kind 32 builds a narrowed value entry with a small button inside the row's width.
      Case 32
        AddRowLabel(panel, index, caption, labelWidth - ConstantTable2.ConstantHashValue(65), leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        With Textbox1(index)
          .Font = InputTextBox.Font
          .Left = leftEdge
          .Height = rowHeight
          ' The entry is shortened by a table amount to leave room for the button on its right.
          .Width = boxWidth - ConstantTable2.ConstantHashValue(136)
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          AddHandler .TextChanged, AddressOf OnValueTextChanged
          AddHandler .DoubleClick, AddressOf OnValueDoubleClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          ' The button's left is measured back from leftEdge + boxWidth, so it ends within the
          ' row's width rather than after it.
          .Left = leftEdge + boxWidth - ConstantTable2.ConstantHashValue(41)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          If PanelItems(index).DataArray(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0) Then
          End If
          .Visible = ConstantTable2.ConstantHashValue(1)
          ' A tag distinct from the other browse-style buttons; clicks still reach
          ' OnBrowseButtonClick.
          .Tag = ConstantTable2.ConstantHashValue(4839)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnBrowseButtonClick
        End With
      ' Kind 33 builds an active multiline memo entry with scroll bars and its own memo handlers.
      Case 33
        AddRowLabel(panel, index, caption, labelWidth - ConstantTable2.ConstantHashValue(65), leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        PanelItems(index).Active = ConstantTable2.ConstantHashValue(1)
        With Textbox1(index)
          .Multiline = ConstantTable2.ConstantHashValue(1)
          .Font = InputTextBox.Font
          .Left = leftEdge
          ' Same minimum-height rule as the other text entries.
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .Visible = ConstantTable2.ConstantHashValue(1)
          .ScrollBars = ConstantTable2.ConstantHashValue(2)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          AddHandler .TextChanged, AddressOf OnMemoTextChanged
          AddHandler .DoubleClick, AddressOf OnMemoDoubleClick
        End With
      ' Kind 34 builds a labelled orange swatch only, with no button.
      Case 34
        AddRowLabel(panel, index, caption, labelWidth - ConstantTable2.ConstantHashValue(65), leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          ' Falls back to a table tag when the item's tag is empty.
          If PanelItems(index).Tag = "" Then
            .Tag = ConstantTable2.ConstantHashValue(570)
          Else
            .Tag = PanelItems(index).Tag
          End If
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(121)
          .Width = ConstantTable2.ConstantHashValue(20)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .BackColor = Color.Orange
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
      ' Kind 35 builds a labelled lavender swatch only; it keeps the item's tag even when that is
      ' empty.
      Case 35
        AddRowLabel(panel, index, caption, labelWidth - ConstantTable2.ConstantHashValue(65), leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          .Tag = PanelItems(index).Tag
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(88)
          .Width = ConstantTable2.ConstantHashValue(213)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .BackColor = Color.Lavender
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
      ' Kind 36 builds a heading row with no AddRowLabel call. Whether the caption contains a
      ' string-table entry decides between an underlined heading and a ruled heading.
      Case 36
        If InStr(caption, StringTable.GetString(3045271)) <> 0 Then
          HeadingPanel1(index) = New GALVITRO2.HeadingUnderline
          With HeadingPanel1(index)
            ' With boxWidth 300 the heading is 300 + indent + the key-15 amount wide, and it
            ' starts the key-15 amount right of the shifted edge, which widens it past the rows
            ' below.
            .Width = boxWidth + headingExtra
            .Left = leftEdge + ConstantTable2.ConstantHashValue(15)
            FormNavigator.GetLabelStyle(PanelItems(index), labelStyle)
            .LabelText = labelStyle.Caption
            ' The label and line colours are fixed RGB values from the table, independent of the
            ' item's colour index.
            .LabelColor = Color.FromArgb(ConstantTable2.ConstantHashValue(23), ConstantTable2.ConstantHashValue(166), ConstantTable2.ConstantHashValue(51))
            LayoutPanel1(panel).Controls.Add(HeadingPanel1(index))
            .LineColor = Color.FromArgb(ConstantTable2.ConstantHashValue(40), ConstantTable2.ConstantHashValue(52), ConstantTable2.ConstantHashValue(2038))
          End With
        Else
          ' Ruled-heading alternative, placed exactly at the shifted edge with boxWidth.
          HeadingPanel2(index) = New GALVITRO2.HeadingLine
          With HeadingPanel2(index)
            ' A caption containing a second string-table entry gets a table RGB label colour;
            ' every other caption gets black.
            If InStr(caption, StringTable.GetString(3043425)) <> 0 Then
              .LabelColor = Color.FromArgb(ConstantTable2.ConstantHashValue(33), ConstantTable2.ConstantHashValue(14), ConstantTable2.ConstantHashValue(1495))
            Else
              .LabelColor = Color.Black
            End If
            .Width = boxWidth
            .Left = leftEdge
            FormNavigator.GetLabelStyle(PanelItems(index), labelStyle)
            .LabelText = labelStyle.Caption
            .LineColor = Color.FromArgb(ConstantTable2.ConstantHashValue(845), ConstantTable2.ConstantHashValue(416), ConstantTable2.ConstantHashValue(1885))
            .LineStyle = ConstantTable2.ConstantHashValue(2)
            If labelStyle.BoldFlag = -1 Then
              fontStyleValue = ConstantTable2.ConstantHashValue(1)
            End If
            ' A new LabelFont is built from the heading's own font with the chosen style; only
            ' BoldFlag -1 changes it from Regular.
            .LabelFont = New Font(.LabelFont, fontStyleValue)
            LayoutPanel1(panel).Controls.Add(HeadingPanel2(index))
          End With
        End If
      ' Kind 37 creates no controls; only CompleteRow runs.
      Case 37
      ' Kind 38 builds a small check box offset from leftEdge, a square swatch at leftEdge and a
      ' button.
      Case 38
        Checkbox1(index) = New GALVITRO2.CheckBoxNC
        With Checkbox1(index)
          .Font = ShowGraphCheckBox.Font
          ' The check box is nudged right of the swatch's left edge by a table amount.
          .Left = leftEdge + ConstantTable2.ConstantHashValue(8)
          .Height = ConstantTable2.ConstantHashValue(26)
          .Width = ConstantTable2.ConstantHashValue(26)
          FormNavigator.GetLabelStyle(PanelItems(index), labelStyle)
          .Text = labelStyle.Caption
          .Tag = PanelItems(index).Tag
          .ForeColor = Color.FromArgb(GlobalState.ColorTable(labelStyle.ColorIndex))
          If labelStyle.BoldFlag = -1 Then
            fontStyleValue = ConstantTable2.ConstantHashValue(1)
          End If
          .Font = New Font(.Font, fontStyleValue)
          .AutoSize = ConstantTable2.ConstantHashValue(1)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Checkbox1(index))
          AddHandler .CheckStateChanged, AddressOf OnCheckBoxStateChanged
        End With
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          .Font = LogoPictureBox.Font
          .Tag = ConstantTable2.ConstantHashValue(570)
          .Left = leftEdge
          .Height = ConstantTable2.ConstantHashValue(102)
          .Width = ConstantTable2.ConstantHashValue(102)
          .Visible = ConstantTable2.ConstantHashValue(1)
          ' Tab order runs check box, then swatch (+1), then button (+2).
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          .BackColor = Color.Cyan
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          .Left = leftEdge + ConstantTable2.ConstantHashValue(7)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(752)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(2)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnButton1Click
        End With
      ' Kind 39 builds a labelled swatch that fills most of the row, with a button near its right
      ' end.
      Case 39
        AddRowLabel(panel, index, caption, labelWidth - ConstantTable2.ConstantHashValue(65), leftEdge - ConstantTable2.ConstantHashValue(12), rowHeight, boxWidth, "")
        Picturebox1(index) = New GALVITRO2.PictureBoxNC
        With Picturebox1(index)
          If PanelItems(index).Tag = "" Then
            .Tag = ConstantTable2.ConstantHashValue(570)
          Else
            .Tag = PanelItems(index).Tag
          End If
          .Left = leftEdge
          .Height = rowHeight
          ' The swatch is shortened by a table amount, and the button is placed back from leftEdge
          ' + boxWidth by another table amount.
          .Width = boxWidth - ConstantTable2.ConstantHashValue(88)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .BackColor = Color.PaleGreen
          LayoutPanel1(panel).Controls.Add(Picturebox1(index))
          AddHandler .Click, AddressOf OnPictureBoxClick
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          .Left = leftEdge + boxWidth - ConstantTable2.ConstantHashValue(120)
          .Width = ConstantTable2.ConstantHashValue(41)
          .Height = ConstantTable2.ConstantHashValue(41)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(752)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnButton1Click
        End With
      ' Kinds 43 and 44 build a spin entry: a text box with decrease and increase buttons drawn
      ' over its right end, plus a browse button after it.
      Case 43, 44
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        ' Read from the table; it narrows the entry and pulls the browse button left by the same
        ' amount, keeping their gap constant.
        browseShift = ConstantTable2.ConstantHashValue(0)
        With Textbox1(index)
          .Font = InputTextBox.Font
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          ' The entry's right edge is leftEdge + offset (or defaultOffset) + boxWidth −
          ' browseShift.
          .Width = boxWidth - browseShift
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          ' Five handlers are shared with kinds 45, 80 and 83; they cover text edits, focus in and
          ' out, and mouse presses.
          AddHandler .TextChanged, AddressOf OnSpinTextChanged
          AddHandler .Enter, AddressOf OnTextBoxEnter
          AddHandler .Leave, AddressOf OnTextBoxLeave
          AddHandler .MouseDown, AddressOf OnTextBoxMouseUp
          AddHandler .MouseUp, AddressOf OnTextBoxMouseDown
        End With
        ' The increase button (ButtonMV2) is drawn inside the entry's right end, with TabStop off
        ' so Tab skips it.
        ButtonMV2(index) = New GALVITRO2.ButtonOrange
        With ButtonMV2(index)
          HelpToolTip.SetToolTip(ButtonMV2(index), StringTable.GetString(3014688))
          .TabStop = ConstantTable2.ConstantHashValue(0)
          .Font = CancelButton.Font
          .Width = ConstantTable2.ConstantHashValue(64)
          If offset <> 0 Then
            ' With leftEdge 100 after the indent, offset 150 and boxWidth 200, the entry runs from
            ' 250 to 450, so the button's right edge falls a table amount short of 450, inside the
            ' box.
            .Left = leftEdge + boxWidth - .Width + offset - ConstantTable2.ConstantHashValue(1)
          Else
            .Left = leftEdge + boxWidth - ConstantTable2.ConstantHashValue(120)
          End If
          ' Sized from the entry's height, so the entry must be fully sized before this line.
          .Height = Textbox1(index).Height - ConstantTable2.ConstantHashValue(2)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage017, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(ButtonMV2(index))
          ' Acts on MouseDown rather than Click.
          AddHandler .MouseDown, AddressOf OnIncreaseMouseDown
          .BringToFront()
        End With
        ' The decrease button copies ButtonMV2's width and height and starts exactly ButtonMV2's
        ' width further left, so the two buttons touch.
        ButtonMV1(index) = New GALVITRO2.ButtonOrange
        With ButtonMV1(index)
          HelpToolTip.SetToolTip(ButtonMV1(index), StringTable.GetString(3044541))
          .TabStop = ConstantTable2.ConstantHashValue(0)
          .Font = CancelButton.Font
          .Width = ButtonMV2(index).Width
          .Left = ButtonMV2(index).Left - .Width
          .Height = ButtonMV2(index).Height
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage016, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(ButtonMV1(index))
          AddHandler .MouseDown, AddressOf OnDecreaseMouseDown
          .BringToFront()
        End With
        ' The entry's right interior margin equals the two buttons' combined width, so typed text
        ' stops short of them.
        Textbox1(index).InteriorMarginRight = ButtonMV1(index).Width + ButtonMV2(index).Width
        ' The browse button is placed after the narrowed entry; its Left formula subtracts
        ' browseShift as the entry's width did.
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          If offset <> 0 Then
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(1) + offset - browseShift
          Else
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(1) + defaultOffset - browseShift
          End If
          .Width = ConstantTable2.ConstantHashValue(458)
          .Height = ConstantTable2.ConstantHashValue(66)
          .Visible = ConstantTable2.ConstantHashValue(1)
          ' This tag matches the one in the editable-combo-with-browse branch, not the note
          ' branch's.
          .Tag = ConstantTable2.ConstantHashValue(4045)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          .Image = MeasureHelper.ScaleImage(My.Resources.Picture113, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnBrowseButtonClick
        End With
      ' Kinds 45, 80 and 83 build a spin entry like kinds 43 and 44, without the browse button and
      ' with an optional trial lock.
      Case 45, 80, 83
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        Textbox1(index) = New GALVITRO2.TextBoxNC
        With Textbox1(index)
          .Font = InputTextBox.Font
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          .Height = CInt(NumericHelpers.MaxDouble(rowHeight, ConstantTable2.ConstantKeyValue(684)))
          .Width = boxWidth
          ' For kind equal to this table value, the tag depends on GlobalState.UnitMode; every
          ' other kind, and UnitMode 0, keeps the item's tag.
          If kind = ConstantTable2.ConstantHashValue(108) Then
            If GlobalState.UnitMode = 0 Then
              .Tag = PanelItems(index).Tag
            Else
              ' The item's tag is split on a string-table delimiter. A field is normalised to a
              ' number, incremented by a table step and stored as text on the entry.
              ReDim parts(ConstantTable2.ConstantHashValue(1) - 1)
              DelimitedTextParser.SplitFields(PanelItems(index).Tag, StringTable.GetString(3016586), parts)
              ' The form's own Tag is used as scratch here and keeps this number after the call.
              Me.Tag = NumericHelpers.GetNumberNormalized(parts(ConstantTable2.ConstantHashValue(1)))
              Me.Tag = Me.Tag + ConstantTable2.ConstantHashValue(1)
              .Tag = CStr(Me.Tag)
            End If
          Else
            .Tag = PanelItems(index).Tag
          End If
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Textbox1(index))
          AddHandler .TextChanged, AddressOf OnSpinTextChanged
          AddHandler .Enter, AddressOf OnTextBoxEnter
          AddHandler .Leave, AddressOf OnTextBoxLeave
          AddHandler .MouseDown, AddressOf OnTextBoxMouseUp
          AddHandler .MouseUp, AddressOf OnTextBoxMouseDown
        End With
        ButtonMV2(index) = New GALVITRO2.ButtonOrange
        With ButtonMV2(index)
          HelpToolTip.SetToolTip(ButtonMV2(index), StringTable.GetString(3014688))
          .TabStop = ConstantTable2.ConstantHashValue(0)
          .Font = CancelButton.Font
          .Width = ConstantTable2.ConstantHashValue(64)
          If offset <> 0 Then
            .Left = leftEdge + boxWidth - .Width + offset - ConstantTable2.ConstantHashValue(1)
          Else
            ' With offset 0 the button is placed back from leftEdge + boxWidth by a fixed table
            ' amount instead of using its own width.
            .Left = leftEdge + boxWidth - ConstantTable2.ConstantHashValue(120)
          End If
          .Height = Textbox1(index).Height - ConstantTable2.ConstantHashValue(2)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage017, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(ButtonMV2(index))
          AddHandler .MouseDown, AddressOf OnIncreaseMouseDown
          .BringToFront()
        End With
        ButtonMV1(index) = New GALVITRO2.ButtonOrange
        With ButtonMV1(index)
          HelpToolTip.SetToolTip(ButtonMV1(index), StringTable.GetString(3044541))
          .TabStop = ConstantTable2.ConstantHashValue(0)
          .Font = CancelButton.Font
          .Width = ButtonMV2(index).Width
          ' Touches ButtonMV2's left edge, as in the kind 43 and 44 branch.
          .Left = ButtonMV2(index).Left - .Width
          .Height = ButtonMV2(index).Height
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage016, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          ' Only the decrease button in this branch sets an explicit image alignment from the
          ' table.
          .ImageAlign = ConstantTable2.ConstantHashValue(112)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(ButtonMV1(index))
          AddHandler .MouseDown, AddressOf OnDecreaseMouseDown
          .BringToFront()
        End With
        ' Text inside the entry stops short of both spin buttons.
        Textbox1(index).InteriorMarginRight = ButtonMV1(index).Width + ButtonMV2(index).Width
        ' Here the trial lock runs after all three controls are on the panel and wired, unlike the
        ' combo branches where it runs before adding.
        If PanelItems(index).TrialDisable Then
          PanelLayoutHelper.ApplyTrialLock(index, PanelItems(index), Me)
        End If
      ' Kinds 46, 47, 50, 61 and 74 build a row-filling image button whose picture depends on kind
      ' and, for two kinds, on PlotSubType.
      Case 46, 47, 50, 61, 74
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          .Left = leftEdge
          .Width = boxWidth
          .Height = rowHeight
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          ' The dock value comes from the table and is set after the explicit size and position.
          .Dock = ConstantTable2.ConstantHashValue(0)
          .BackColor = Color.Transparent
          ' kind is matched against table values in order; a kind matching none leaves the button
          ' without an image.
          Select Case kind
            Case ConstantTable2.ConstantHashValue(109)
              .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage091, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            Case ConstantTable2.ConstantHashValue(109) + 1
              .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage090, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            ' These two kinds get no image.
            Case ConstantTable2.ConstantHashValue(109) + 2, ConstantTable2.ConstantHashValue(109) + 3
            Case ConstantTable2.ConstantHashValue(109) + 4
              .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage080, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
            ' A PlotSubType equal to the table value gives one picture; any other value gives the
            ' alternative.
            Case ConstantTable2.ConstantHashValue(648)
              Dim plotKind As Integer = PanelItems(index).PlotSubType
              If plotKind = ConstantTable2.ConstantHashValue(1) Then
                .Image = MeasureHelper.ScaleImage(My.Resources.Picture119, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
              Else
                .Image = MeasureHelper.ScaleImage(My.Resources.Picture120, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
              End If
            Case ConstantTable2.ConstantHashValue(198)
              ' After subtracting a table value, results 0 to 89 map to ResourceImage081 through
              ' ResourceImage089 by the remainder after division by 9. For example, 40 gives
              ' remainder 4 and ResourceImage085; results outside 0 to 89 set no image.
              Select Case PanelItems(index).PlotSubType - ConstantTable2.ConstantHashValue(1)
                Case 0, 27
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage081, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 1, 28
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage082, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 2, 29
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage083, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 3, 30
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage084, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 4, 31
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage085, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 5, 32
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage086, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 6, 33
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage087, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 7, 34
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage088, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 8, 35
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage089, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 9, 36
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage081, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 10, 37
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage082, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 11, 38
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage083, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 12, 39
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage084, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 13, 40
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage085, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 14, 41
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage086, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 15, 42
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage087, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 16, 43
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage088, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 17, 44
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage089, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 18, 45
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage081, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 19, 46
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage082, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 20, 47
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage083, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 21, 48
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage084, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 22, 49
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage085, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 23, 50
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage086, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 24, 51
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage087, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 25, 52
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage088, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 26, 53
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage089, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 54, 63, 72, 81
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage081, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 55, 64, 73, 82
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage082, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 56, 65, 74, 83
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage083, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 57, 66, 75, 84
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage084, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 58, 67, 76, 85
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage085, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 59, 68, 77, 86
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage086, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 60, 69, 78, 87
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage087, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 61, 70, 79, 88
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage088, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
                Case 62, 71, 80, 89
                  .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage089, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
              End Select
          End Select
          ' The tooltip is the item's caption whether or not an image was chosen.
          HelpToolTip.SetToolTip(Button1(index), PanelItems(index).LblCaption)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnBrowseButtonClick
        End With
      ' Kinds 51 to 59 create no controls; only CompleteRow runs.
      Case 51
      Case 52
      Case 53
      Case 54
      Case 55
      Case 56
      Case 57
      Case 58
      Case 59
      Case 60
        ' Kind 60 builds a row-filling button that always shows ResourceImage090, with the item
        ' caption as tooltip.
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          .Font = CancelButton.Font
          .Left = leftEdge
          .Width = boxWidth
          .Height = rowHeight
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Dock = ConstantTable2.ConstantHashValue(0)
          .BackColor = Color.Transparent
          .Image = MeasureHelper.ScaleImage(My.Resources.ResourceImage090, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          HelpToolTip.SetToolTip(Button1(index), PanelItems(index).LblCaption)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnBrowseButtonClick
        End With
      ' Kinds 62 to 69 create no controls; only CompleteRow runs.
      Case 62
      Case 63
      Case 64
      Case 65
      Case 66
      Case 67
      Case 68
      Case 69
      Case 70
        ' Kind 70 builds a header-style combo row: a bold-styled label, a combo and a docked
        ' strip, all in ModePanel's back colour.
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        ' Reads Label1(index) straight after AddRowLabel, so that call must have placed a label in
        ' this slot or a NullReferenceException follows.
        Label1(index).Font = New Font(TitleLabel.Font, CType(ConstantTable2.ConstantHashValue(1), FontStyle))
        Label1(index).BackColor = ModePanel.BackColor
        PanelItems(index).Active = ConstantTable2.ConstantHashValue(1)
        Combobox1(index) = New GALVITRO2.ComboBoxNC
        With Combobox1(index)
          .Font = UnitComboBox.Font
          .DropDownStyle = ConstantTable2.ConstantHashValue(2)
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          .Height = rowHeight
          .Width = boxWidth
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            ' A disabled combo here takes ModePanel's colour instead of the fixed table colour the
            ' other branches use.
            .BackColor = ModePanel.BackColor
          End If
          LayoutPanel1(panel).Controls.Add(Combobox1(index))
          AddHandler .SelectedIndexChanged, AddressOf OnListSelectedIndexChanged
        End With
        ' Filled after the handler is attached, as in the list-combo branch.
        WindowHelpers.PopulateComboBoxFromArray(Combobox1(index), PanelItems(index).ComboList)
        ' A docked strip in ModePanel's colour, rowHeight tall, added after the combo so it backs
        ' the header row.
        PanelBlue1(index) = New GALVITRO2.PanelNC
        With PanelBlue1(index)
          .BackColor = ModePanel.BackColor
          .Dock = ConstantTable2.ConstantHashValue(1)
          .Height = rowHeight
          LayoutPanel1(panel).Controls.Add(PanelBlue1(index))
        End With
      ' Kinds 71, 73 and 75 to 79 create no controls; only CompleteRow runs.
      Case 71
      Case 73
      Case 75
      Case 76
      Case 77
      Case 78
      Case 79
      ' Kinds 81 and 82 build an editable combo with a browse button after it, using the same
      ' browseShift placement as kinds 43 and 44.
      Case 81, 82
        AddRowLabel(panel, index, caption, labelWidth, leftEdge, rowHeight, boxWidth, "")
        browseShift = ConstantTable2.ConstantHashValue(0)
        Combobox1(index) = New GALVITRO2.ComboBoxNC
        With Combobox1(index)
          .Font = UnitComboBox.Font
          If offset <> 0 Then
            .Left = leftEdge + offset
          Else
            .Left = leftEdge + defaultOffset
          End If
          .Height = rowHeight
          .Width = boxWidth - browseShift
          .Tag = PanelItems(index).Tag
          .TabIndex = PanelItems(index).TabIndex * tabFactor
          .Visible = ConstantTable2.ConstantHashValue(1)
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
            .BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(4672))
          End If
          LayoutPanel1(panel).Controls.Add(Combobox1(index))
          AddHandler .TextChanged, AddressOf OnComboTextChanged
          AddHandler .DropDown, AddressOf OnComboBoxChanged
          AddHandler .DropDownClosed, AddressOf OnComboDropDownClosed
          ' Unlike the other combo branches, the list is filled inside the With block, still after
          ' the three handlers are attached.
          WindowHelpers.PopulateComboBoxFromArray(Combobox1(index), PanelItems(index).ComboList)
        End With
        Button1(index) = New GALVITRO2.ButtonNC
        With Button1(index)
          If offset <> 0 Then
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(1) + offset - browseShift
          Else
            ' Button left = combo right edge (leftEdge + defaultOffset + boxWidth − browseShift) +
            ' a table gap.
            .Left = leftEdge + boxWidth + ConstantTable2.ConstantHashValue(1) + defaultOffset - browseShift
          End If
          .Width = ConstantTable2.ConstantHashValue(458)
          .Height = ConstantTable2.ConstantHashValue(66)
          .Visible = ConstantTable2.ConstantHashValue(1)
          .Tag = ConstantTable2.ConstantHashValue(4045)
          .TabIndex = PanelItems(index).TabIndex * tabFactor + ConstantTable2.ConstantHashValue(1)
          .Image = MeasureHelper.ScaleImage(My.Resources.Picture113, ConstantTable2.ConstantKeyValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
          If PanelItems(index).Disabled = ConstantTable2.ConstantHashValue(1) Then
            .Enabled = ConstantTable2.ConstantHashValue(0)
          End If
          LayoutPanel1(panel).Controls.Add(Button1(index))
          AddHandler .Click, AddressOf OnBrowseButtonClick
        End With
    End Select

    ' Runs for every kind, including empty and unmatched ones. It receives the labelWidth as
    ' passed in, not the narrowed width some branches gave AddRowLabel.
    CompleteRow(kind, index, labelWidth, caption)
  End Sub
End Class
