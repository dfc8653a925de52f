Imports PASS_2025.ConstantTable2

''' <summary>
''' The two button groups that ControlLayoutBuilder2.BuildControls places under its two option
''' buttons (slots ConstantHashValue(805) and (1092)): for each group a table of buttons, each a
''' slot of the screen's item list with the StringTable entries of its caption and help text.
''' FillPrimaryButtons / FillSecondaryButtons build a group's buttons into the caller's item list
''' through the caller's panel; BuildHeaderText / BuildFooterText give the list of a group's
''' captions that the option button's help text appends (joined with StringTable entry 2801055,
''' the separator BuildControls uses for every such list).
'''
''' The entries of the two tables are not part of this code: no caller, sibling or comment names
''' a slot, caption or help entry of either group, so both tables are empty here. With empty
''' tables the Fill routines add no button and the Build routines give an empty list; the option
''' buttons then show their help text alone. Entries are added as (slot, caption id, help id)
''' triples; slots must stay within the caller's formcount.
''' </summary>
Module ButtonLabelTables

    ' One row a button: the ConstantHashValue index of its slot, then the StringTable ids of its
    ' caption and help text.
    Private ReadOnly PrimaryButtons As Integer(,) = New Integer(-1, 2) {}
    Private ReadOnly SecondaryButtons As Integer(,) = New Integer(-1, 2) {}

    ''' <summary>
    ''' Builds the first group's buttons into slots for layout case selector. BuildControls passes
    ''' ConstantHashValue(1) in all three families; any other case adds nothing.
    ''' </summary>
    Public Sub FillPrimaryButtons(ByVal selector As Integer, ByRef slots As String(), ByRef panel As PanelLayoutHelper.PanelState)
        If selector = ConstantHashValue(1) Then FillButtons(PrimaryButtons, slots, panel)
    End Sub

    ''' <summary>The second group, as FillPrimaryButtons.</summary>
    Public Sub FillSecondaryButtons(ByVal selector As Integer, ByRef slots As String(), ByRef panel As PanelLayoutHelper.PanelState)
        If selector = ConstantHashValue(1) Then FillButtons(SecondaryButtons, slots, panel)
    End Sub

    ''' <summary>The first group's captions, as the help text of its option button lists them.</summary>
    Public Function BuildHeaderText() As String
        Return JoinCaptions(PrimaryButtons)
    End Function

    ''' <summary>The second group's captions, as BuildHeaderText.</summary>
    Public Function BuildFooterText() As String
        Return JoinCaptions(SecondaryButtons)
    End Function

    Private Sub FillButtons(ByVal table As Integer(,), ByRef slots As String(), ByRef panel As PanelLayoutHelper.PanelState)
        For row As Integer = 0 To table.GetUpperBound(0)
            slots(ConstantHashValue(table(row, 0))) = panel.BuildFullButtonBasic(CType(ConstantHashValue(7), Enums._ButtonType), StringTable.GetString(table(row, 1)), StringTable.GetString(table(row, 2)))
        Next
    End Sub

    Private Function JoinCaptions(ByVal table As Integer(,)) As String
        Dim text As String = ""
        For row As Integer = 0 To table.GetUpperBound(0)
            If row > 0 Then text &= StringTable.GetString(2801055)
            text &= StringTable.GetString(table(row, 1))
        Next
        Return text
    End Function

End Module
