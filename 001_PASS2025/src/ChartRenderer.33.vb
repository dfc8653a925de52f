Option Strict Off
Option Explicit On
Partial Module ChartRenderer
	
	<Serializable()> Public Partial Structure LegendType2
		Implements System.ICloneable
		''' <summary>
		''' Value type, so plain assignment copies the fields but leaves array fields pointing at
		''' the same arrays. Use Clone to get a fully separate copy.
		''' </summary>
		Dim Version As Integer
		Dim Active As Integer
		Dim ActiveOnlyIfMultiGroups As Integer
		Dim EntryDirection As Integer
		Dim EntryOrder() As Integer
		Dim Fill As FillStructure2
		Dim Frame As LineGroupsStructure2
		Dim FrameAddEnds As LineAddEndsType2
		Dim GroupLabels() As LegendGroupType2
		Dim GroupOrder() As Integer
		Dim GLabColorSource As Integer
		Dim GLabWidthSource As Integer
		Dim GLabTextSource As Integer
		Dim GLabSymDisplayType As Integer
		Dim GLabUseActualSymSize As Integer
		Dim GLabLineDisplayType As Integer
		Dim GLabLineSymSource As Integer
		Dim VertSpacingType As Integer
		Dim Height As Integer
		Dim Inside As Integer

		Dim Label As TextLineStructure2
		Dim Label2 As TextLineStructure2
		Dim Left As Integer
		Dim MarginInsideBetweenColumns As Integer
		Dim MarginInsideBetweenSymText As Integer
		Dim Margin() As Integer '7
		Dim MarginInside() As Integer '7
		Dim MarginBetweenRowSections As Integer
		Dim MaxTHeight As Single
		Dim MaxBoxHeight As Single
		Dim TWidthTitle As Single
		Dim THeightTitle As Single
		Dim NumGLab As Integer
		Dim NumGroups As Integer
		Dim NumSLab As Integer
		Dim NumTLab As Integer
		Dim NumVLab As Integer
		Dim NumColumns As Integer
		Dim NumEntryOrder As Integer
		Dim Order As Integer
		Dim Position As Integer
		Dim ShiftH As Integer
		Dim ShiftV As Integer
		Dim ShowGroups As Integer
		Dim ShowFrame As Integer
		Dim ShowFill As Integer
		Dim SeriesLabels() As LegendGroupType2
		Dim SLabColorSource As Integer
		Dim SLabDisplayAsSquares As Integer
		Dim SLabUseActualSymSize As Integer
		Dim SpacingAfter As Integer
		Dim SpacingBefore As Integer
		Dim TitleLabels() As LegendGroupType2
		Dim TLabColorSource As Integer
		Dim TLabDisplayAsSquares As Integer
		Dim TLabUseActualSymSize As Integer
		Dim TLabWidthSource As Integer
		Dim Top As Integer
		Dim Transparency As Integer
		Dim ValueLabels2() As LegendGroupType2
		Dim VLabColorSource As Integer
		Dim VLabWidthSource As Integer
		Dim Width As Integer
		Dim NumSections As Integer
		Dim SectionCount() As Integer
		Dim VertPosition As Integer
		Dim HortPosition As Integer
		Dim NumEntries As Integer
		Dim EntryId As Integer
		Dim Entry() As LegendEntryStructure2
		Dim Orientation As Integer
		Dim ShowLegend As Integer
		Dim ShowGroupsInLegend As Boolean
		Friend Sub InitMargins()
			' ReDim with upper bound 6 gives seven entries, 0 to 6, all reset to zero, because
			' ReDim without Preserve drops earlier values.
			ReDim Margin(6)
			ReDim MarginInside(6)
		End Sub
		''' <summary>
		''' Returns a boxed copy, so callers must CType the result back to LegendType2. Changes to
		''' the copy's arrays or nested settings never reach the original.
		''' </summary>
		Friend Function Clone() As Object Implements System.ICloneable.Clone
			' A new structure starts with every field at its default and every array Nothing. Any
			' field left out below keeps that default in the copy.
			Dim newLeg As New LegendType2
			
			'Need to specifically copy the array elements.
			newLeg.Version = Version
			newLeg.Active = Active
			newLeg.ActiveOnlyIfMultiGroups = ActiveOnlyIfMultiGroups
			newLeg.EntryDirection = EntryDirection
			' Integer arrays hold plain values, so Array.Clone gives them their own storage. A
			' Nothing array stays Nothing in the copy.
			If Not EntryOrder Is Nothing Then newLeg.EntryOrder = CType(EntryOrder.Clone, Integer())
			' Nested settings are cloned rather than assigned so the copy does not share any array
			' they may hold.
			newLeg.Fill = CType(Fill.Clone, FillStructure2)
			newLeg.Frame = CType(Frame.Clone, LineGroupsStructure2)
			newLeg.FrameAddEnds = CType(FrameAddEnds.Clone, LineAddEndsType2)
			If Not GroupLabels Is Nothing Then
				' The length comes from the array's own bound, not from NumGLab or similar counts,
				' so the copy keeps whatever length the source had. An empty array has bound -1,
				' giving an empty copy and no loop passes.
				Dim numTem As Integer = GroupLabels.GetUpperBound(0)
				ReDim newLeg.GroupLabels(numTem)
				For i As Integer = 0 To numTem
					' Array.Clone copies only the top level, so each element is cloned on its own
					' to keep its nested data separate.
					newLeg.GroupLabels(i) = CType(GroupLabels(i).Clone, LegendGroupType2)
				Next i
			End If
			If Not GroupOrder Is Nothing Then newLeg.GroupOrder = CType(GroupOrder.Clone, Integer())
			newLeg.GLabColorSource = GLabColorSource
			newLeg.GLabWidthSource = GLabWidthSource
			newLeg.GLabTextSource = GLabTextSource
			newLeg.GLabSymDisplayType = GLabSymDisplayType
			newLeg.GLabUseActualSymSize = GLabUseActualSymSize
			newLeg.GLabLineDisplayType = GLabLineDisplayType
			newLeg.GLabLineSymSource = GLabLineSymSource
			newLeg.VertSpacingType = VertSpacingType
			newLeg.Height = Height
			newLeg.Inside = Inside
			newLeg.Label = CType(Label.Clone, TextLineStructure2)
			newLeg.Label2 = CType(Label2.Clone, TextLineStructure2)
			newLeg.Left = Left
			newLeg.MarginInsideBetweenColumns = MarginInsideBetweenColumns
			newLeg.MarginInsideBetweenSymText = MarginInsideBetweenSymText
			If Not Margin Is Nothing Then newLeg.Margin = CType(Margin.Clone, Integer())
			If Not MarginInside Is Nothing Then newLeg.MarginInside = CType(MarginInside.Clone, Integer())
			newLeg.MarginBetweenRowSections = MarginBetweenRowSections
			newLeg.MaxTHeight = MaxTHeight
			newLeg.MaxBoxHeight = MaxBoxHeight
			newLeg.TWidthTitle = TWidthTitle
			newLeg.THeightTitle = THeightTitle
			newLeg.NumGLab = NumGLab
			newLeg.NumGroups = NumGroups
			newLeg.NumSLab = NumSLab
			newLeg.NumTLab = NumTLab
			newLeg.NumVLab = NumVLab
			newLeg.NumColumns = NumColumns
			newLeg.NumEntryOrder = NumEntryOrder
			newLeg.Order = Order
			newLeg.Position = Position
			newLeg.ShiftH = ShiftH
			newLeg.ShiftV = ShiftV
			newLeg.ShowGroups = ShowGroups
			newLeg.ShowFrame = ShowFrame
			newLeg.ShowFill = ShowFill
			If Not SeriesLabels Is Nothing Then
				Dim numTem As Integer = SeriesLabels.GetUpperBound(0)
				ReDim newLeg.SeriesLabels(numTem)
				For i As Integer = 0 To numTem
					newLeg.SeriesLabels(i) = CType(SeriesLabels(i).Clone, LegendGroupType2)
				Next i
			End If

			newLeg.SLabColorSource = SLabColorSource
			newLeg.SLabDisplayAsSquares = SLabDisplayAsSquares
			newLeg.SLabUseActualSymSize = SLabUseActualSymSize
			newLeg.SpacingAfter = SpacingAfter
			newLeg.SpacingBefore = SpacingBefore
			If Not TitleLabels Is Nothing Then
				Dim numTem As Integer = TitleLabels.GetUpperBound(0)
				ReDim newLeg.TitleLabels(numTem)
				For i As Integer = 0 To numTem
					newLeg.TitleLabels(i) = CType(TitleLabels(i).Clone, LegendGroupType2)
				Next i
			End If

			newLeg.TLabColorSource = TLabColorSource
			newLeg.TLabDisplayAsSquares = TLabDisplayAsSquares
			newLeg.TLabUseActualSymSize = TLabUseActualSymSize
			newLeg.TLabWidthSource = TLabWidthSource
			newLeg.Top = Top
			newLeg.Transparency = Transparency
			If Not ValueLabels2 Is Nothing Then
				Dim numTem As Integer = ValueLabels2.GetUpperBound(0)
				ReDim newLeg.ValueLabels2(numTem)
				For i As Integer = 0 To numTem
					newLeg.ValueLabels2(i) = CType(ValueLabels2(i).Clone, LegendGroupType2)
				Next i
			End If
			newLeg.VLabColorSource = VLabColorSource
			newLeg.VLabWidthSource = VLabWidthSource
			newLeg.Width = Width
			newLeg.NumSections = NumSections
			If Not SectionCount Is Nothing Then newLeg.SectionCount = CType(SectionCount.Clone, Integer())
			newLeg.VertPosition = VertPosition
			newLeg.HortPosition = HortPosition
			newLeg.NumEntries = NumEntries
			newLeg.EntryId = EntryId
			If Not Entry Is Nothing Then
				Dim numTem As Integer = Entry.GetUpperBound(0)
				ReDim newLeg.Entry(numTem)
				For i As Integer = 0 To numTem
					newLeg.Entry(i) = CType(Entry(i).Clone, LegendEntryStructure2)
				Next i
			End If
			newLeg.Orientation = Orientation
			newLeg.ShowLegend = ShowLegend
			newLeg.ShowGroupsInLegend = ShowGroupsInLegend
			
			Return newLeg
		End Function
	End Structure
End Module
