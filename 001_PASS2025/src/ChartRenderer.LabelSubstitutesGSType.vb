' Holds two serializable value types for chart labelling: a flat set of string substitutes with
' three integer fields, and a group-sequential settings record whose AllocateItems builds a packed
' list of active labels. Both implement ICloneable by copying field by field, and the second
' clones each of its arrays so a copy never shares array storage with its source. AllocateItems
' reads GSDesign, CrossedEfficacy and CrossedFutility to choose which label slots to list, so
' those must be set, and OrigLabel and ActiveLabel already sized, before it runs.
#Region "Label"
Partial Module ChartRenderer
	''' <summary>
	''' Every member is a String or Integer, so a copy needs no allocation beyond the struct itself;
	''' Clone returns that copy boxed as Object.
	''' </summary>
	<Serializable> Public Structure LabelSubstitutesType2
		Implements ICloneable

		'Substitutes
		Public HeaderText As String
		Public FooterText As String
		Public LeftText As String
		Public RightText As String
		Public DateValue As String

		Public Distribution As String
		Public TopText As String
		Public BottomText As String
		Public CaptionText As String
		Public GroupValue As String

		Public SubtitleText As String
		Public NoteText As String
		Public FootnoteText As String
		Public PrefixText As String
		Public SuffixText As String

		Public MarkerText As String
		Public MidX As String
		Public MidY As String


		Public Model As String

		Public FirstMarker As String
		Public SecondMarker As String

		Public NameText As String
		Public OwnerText As String
		Public PrimaryValue As String
		Public QualifierText As String
		Public RangeText As String

		Public SourceText As String
		Public TitleText As String
		Public TitleLineOne As String
		Public TitleLineTwo As String
		Public TitleLineThree As String

		Public TitleLineFour As String
		Public TimeValue As String

		Public UnitText As String
		Public ValueText As String
		Public WidthText2 As String
		Public XText As String
		Public XVar As String

		Public XErr As String
		Public YText As String
		Public YVar As String
		Public YErr As String
		Public ZText As String

		Public ZVar As String
		Public ZErr As String

		Public XVarDataType As Integer
		Public YVarDataType As Integer
		Public ZVarDataType As Integer

		Friend Function Clone() As Object Implements ICloneable.Clone
			' L starts with every field at its default (Nothing or 0) and is filled by the
			' assignments below; a field left out of this list comes back as its default in the
			' clone.
			Dim L As LabelSubstitutesType2

			' Strings are assigned by reference, which is enough because .NET strings are
			' immutable and cannot change under either copy.
			L.HeaderText = Me.HeaderText
			L.FooterText = Me.FooterText
			L.LeftText = Me.LeftText
			L.RightText = Me.RightText
			L.DateValue = Me.DateValue

			L.Distribution = Me.Distribution
			L.TopText = Me.TopText
			L.BottomText = Me.BottomText
			L.CaptionText = Me.CaptionText
			L.GroupValue = Me.GroupValue

			L.SubtitleText = Me.SubtitleText
			L.NoteText = Me.NoteText
			L.FootnoteText = Me.FootnoteText
			L.PrefixText = Me.PrefixText
			L.SuffixText = Me.SuffixText

			L.MarkerText = Me.MarkerText
			L.MidX = Me.MidX
			L.MidY = Me.MidY
			L.Model = Me.Model

			L.FirstMarker = Me.FirstMarker
			L.SecondMarker = Me.SecondMarker

			L.NameText = Me.NameText
			L.OwnerText = Me.OwnerText
			L.PrimaryValue = Me.PrimaryValue
			L.QualifierText = Me.QualifierText
			L.RangeText = Me.RangeText

			L.SourceText = Me.SourceText
			L.TitleText = Me.TitleText
			L.TitleLineOne = Me.TitleLineOne
			L.TitleLineTwo = Me.TitleLineTwo
			L.TitleLineThree = Me.TitleLineThree

			L.TitleLineFour = Me.TitleLineFour
			L.TimeValue = Me.TimeValue

			L.UnitText = Me.UnitText
			L.ValueText = Me.ValueText
			L.WidthText2 = Me.WidthText2
			L.XText = Me.XText
			L.XVar = Me.XVar

			L.XErr = Me.XErr
			L.YText = Me.YText
			L.YVar = Me.YVar
			L.YErr = Me.YErr
			L.ZText = Me.ZText

			L.ZVar = Me.ZVar
			L.ZErr = Me.ZErr

			' The three integer fields are copied by value and close the field list.
			L.XVarDataType = Me.XVarDataType
			L.YVarDataType = Me.YVarDataType
			L.ZVarDataType = Me.ZVarDataType

			' Returning the structure as Object boxes it, so callers must DirectCast or CType it
			' back to LabelSubstitutesType2.
			Return L

		End Function

	End Structure

	''' <summary>
	''' The integer flags choose which label slots AllocateItems lists, and the arrays hold both the
	''' label texts and the resulting list.
	''' </summary>
	<Serializable> Public Structure SPL_GSType 'Group Sequential
		Implements ICloneable

		Public AlternativeHypo As Integer
		Public CrossedEfficacy As Integer
		Public CrossedFutility As Integer
		Public GSPlotType As Integer
		Public GSDesign As Integer
		Public GSDirection As Integer

		Public LineUpDown() As Integer
		''' <summary>
		''' Indexed by slot numbers taken from ConstantTable2; AllocateItems only reads it.
		''' </summary>
		Public OrigLabel() As String
		Public KeepOverlapped As Integer
		''' <summary>
		''' A packed list: position NumItems receives the OrigLabel text of each slot as it is
		''' appended.
		''' </summary>
		Public ActiveLabel() As String
		''' <summary>
		''' Index of the last position written in ActiveLabel and BndType by AllocateItems.
		''' </summary>
		Public NumItems As Integer
		''' <summary>
		''' For each packed position, the slot number whose label sits at that position in
		''' ActiveLabel.
		''' </summary>
		Public BndType() As Integer
		''' <summary>
		''' Indexed by slot rather than by position; each slot AllocateItems lists is set to
		''' ConstantHashValue(1), and the others stay 0 after the ReDim.
		''' </summary>
		Public ShowItem() As Integer

		Friend Function Clone() As Object Implements ICloneable.Clone
			' Value fields copy directly; the arrays need explicit cloning because assigning an
			' array field would leave both structs pointing at the same array.
			Dim O As New SPL_GSType

			O.AlternativeHypo = Me.AlternativeHypo
			O.CrossedEfficacy = Me.CrossedEfficacy
			O.CrossedFutility = Me.CrossedFutility
			O.GSPlotType = Me.GSPlotType
			O.GSDesign = Me.GSDesign
			O.GSDirection = Me.GSDirection

			' A Nothing array stays Nothing in the copy; Array.Clone makes a shallow copy, which
			' for an Integer array is fully independent of the source.
			If Me.ShowItem IsNot Nothing Then
				O.ShowItem = DirectCast(Me.ShowItem.Clone, Integer())
			End If

			If Me.LineUpDown IsNot Nothing Then
				O.LineUpDown = DirectCast(Me.LineUpDown.Clone, Integer())
			End If

			If Me.BndType IsNot Nothing Then
				O.BndType = DirectCast(Me.BndType.Clone, Integer())
			End If

			' String arrays are cloned shallowly, so both copies share the element strings, which
			' cannot be altered in place.
			If Me.ActiveLabel IsNot Nothing Then
				O.ActiveLabel = DirectCast(Me.ActiveLabel.Clone, String())
			End If

			If Me.OrigLabel IsNot Nothing Then
				O.OrigLabel = DirectCast(Me.OrigLabel.Clone, String())
			End If

			O.KeepOverlapped = Me.KeepOverlapped

			O.NumItems = Me.NumItems

			Return O

		End Function

		''' <summary>
		''' Rebuilds the packed label list. Each append follows one pattern: step NumItems by
		''' ConstantHashValue(1), copy OrigLabel at a slot into ActiveLabel at NumItems, store that
		''' slot in BndType at NumItems, and flag the slot in ShowItem.
		''' </summary>
		Friend Sub AllocateItems()
			' ReDim without Preserve gives both arrays length ConstantHashValue(4) and clears
			' them, so flags from an earlier call do not survive; ActiveLabel and OrigLabel are
			' not resized here and must already cover every index written below.
			ReDim Me.ShowItem(ConstantTable2.ConstantHashValue(4) - 1)
			ReDim Me.BndType(ConstantTable2.ConstantHashValue(4) - 1)

			' The slot at table entry 1 is always listed first, before any design-dependent slots.
			Me.NumItems = ConstantTable2.ConstantHashValue(1)
			Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(1))
			Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(1)
			Me.ShowItem(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(1)

			' The offset picks the slot set, appended in this order: 0 gives table entry 2; 1 and
			' 2 give 2 then 12; 3 gives 2 then 7; 4 and 5 give 2, 7, 12, 15; 6 gives 7; 7 and 8
			' give 7 then 15. Any other offset appends nothing here.
			Select Case Me.GSDesign - ConstantTable2.ConstantHashValue(1)
				Case 0
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(2))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(2)
					Me.ShowItem(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)

				Case 1
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(2))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(2)
					Me.ShowItem(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(12))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(12)
					Me.ShowItem(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)

				Case 2
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(2))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(2)
					Me.ShowItem(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(12))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(12)
					Me.ShowItem(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)

				Case 3
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(2))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(2)
					Me.ShowItem(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(7))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(7)
					Me.ShowItem(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)

				' Worked case: four appends run, so NumItems ends four steps of
				' ConstantHashValue(1) past its starting value, and BndType holds the slots from
				' table entries 2, 7, 12 and 15 in that order after the first slot.
				Case 4
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(2))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(2)
					Me.ShowItem(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(7))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(7)
					Me.ShowItem(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(12))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(12)
					Me.ShowItem(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(15))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(15)
					Me.ShowItem(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)

				Case 5
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(2))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(2)
					Me.ShowItem(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(7))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(7)
					Me.ShowItem(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(12))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(12)
					Me.ShowItem(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(15))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(15)
					Me.ShowItem(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)

				Case 6
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(7))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(7)
					Me.ShowItem(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)

				Case 7
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(7))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(7)
					Me.ShowItem(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(15))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(15)
					Me.ShowItem(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)

				Case 8
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(7))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(7)
					Me.ShowItem(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantHashValue(1)

					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(15))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(15)
					Me.ShowItem(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantHashValue(1)

			End Select

			' An efficacy crossing appends the slot at table entry 8 after the design slots,
			' whatever the design.
			If Me.CrossedEfficacy <> 0 Then
				Me.NumItems += ConstantTable2.ConstantHashValue(1)
				Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(8))
				Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(8)
				Me.ShowItem(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantHashValue(1)
			End If

			' The futility slot at table entry 6 is added only when GSDesign exceeds
			' ConstantHashValue(12) and CrossedFutility is nonzero; when added it is always the
			' last entry in the list.
			If Me.GSDesign > ConstantTable2.ConstantHashValue(12) Then
				If Me.CrossedFutility <> 0 Then
					Me.NumItems += ConstantTable2.ConstantHashValue(1)
					Me.ActiveLabel(Me.NumItems) = Me.OrigLabel(ConstantTable2.ConstantHashValue(6))
					Me.BndType(Me.NumItems) = ConstantTable2.ConstantHashValue(6)
					Me.ShowItem(ConstantTable2.ConstantHashValue(6)) = ConstantTable2.ConstantHashValue(1)
				End If

			End If

		End Sub

	End Structure


End Module
#End Region
