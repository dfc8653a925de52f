' Sets chart defaults, converts layout values, runs modal edit dialogs and removes entries from
' count-tracked arrays for the chart renderer. The layout helpers move a running coordinate
' forward. Each dialog wrapper takes a backup clone, gives the form its own clone, shows it
' modally and then copies back either the backup or the form's result. The remove routines close
' the gap at an index by shifting later elements down, then shrink both the count and the array
' together.
Imports VB = Microsoft.VisualBasic

Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ControlChars


Partial Module ChartRenderer


   ''' <summary>
   ''' Resets a symbol to a fixed baseline: no transparency, black border of width zero, font shape
   ''' with empty text and the given shape index. Only the caller's size percent and line colour
   ''' vary per call.
   ''' </summary>
   Friend Sub ApplySymbolStyle(ByRef A As SymbolStructure, ByVal SymbolIndex As Integer, ByVal PcntSize As Single, ByRef LineColor As Color)

      A.Version = 0

      A.FontSize = ConstantTable2.ConstantHashValue(4)

      A.Radius = GlobalState.BaseSymbolRadius

      A.BorderColorTransparency = 0
      A.FillTransparency = 0

      A.BorderColor = Color.Black

      A.Shape.FontName = "Arial Unicode MS"
      A.Shape.Text = ""

      A.PcntSize = PcntSize

      A.BorderWidth = 0

      A.Shape.Value = SymbolIndex

      A.Fill.rbx(LineColor)

   End Sub

   Public Sub AccumulateTextLineMargin(ByRef Y As Integer, ByRef YBottom As Integer, ByRef g As Graphics, ByRef TL As TextLineStructure)

      ' Inactive or empty lines add no height at all, so they leave no gap in the stack.
      If Len(TL.Text) > 0 And TL.Active Then

         Y = Y + TL.MarginAbove(TL.LayType)

         ' YBottom records where this line's text starts, after its upper margin and before its
         ' own height.
         YBottom = Y

         Y = Y + MeasureTextLineHeight(0, TL, g)

         Y = Y + TL.MarginBelow(TL.LayType)

      End If

   End Sub

   Public Sub LoadTitles(ByRef T As TitlesStructure)

      ' Slot 3 of each title array gets a footer-style second title, while slots 0 and 1 get empty
      ' plain titles with different layout defaults.
      T.Title1(3).ApplyPlainStyle(0, "")
      T.Title1(3).ApplyLayoutDefaults(2)
      T.Title2(3).ApplyFooterStyle(0, StringTable.GetString(1402371))
      T.Title2(3).ApplyLayoutDefaults(ConstantTable2.ConstantHashValue(4))

      T.Title1(0).ApplyPlainStyle(0, "")
      T.Title1(0).ApplyLayoutDefaults(2)
      T.Title2(0).ApplyPlainStyle(0, "")
      T.Title2(0).ApplyLayoutDefaults(2)

      T.Title1(1).ApplyPlainStyle(0, "")
      T.Title1(1).ApplyLayoutDefaults(15)
      T.Title2(1).ApplyPlainStyle(0, "")
      T.Title2(1).ApplyLayoutDefaults(15)

      T.NumComments = 1
      ' The comments array is sized so that index 1 holds the single comment, matching NumComments
      ' = 1.
      ReDim T.Comments(1)
      T.Comments(1).ApplyNoteStyle(0, StringTable.GetString(1402455))
      T.Comments(1).ApplyLayoutDefaults(1)

   End Sub

   Public Sub ParseNumericValue(ByVal S As String, ByRef X As Double)

      ' The fallback value stays in X when S is Nothing, empty or not numeric, so callers always
      ' get a number.
      X = ConstantTable2.ConstantKeyValue(9)

      If IsNothing(S) = False Then If S.Length > 0 Then If IsNumeric(S) Then X = CDbl(S)

   End Sub

   Public Sub LayoutBorderBoxes(ByRef X As Integer, ByRef BBP As BorderBoxPlotType, ByVal plot_index As Integer, ByVal NumGroups As Integer)

      Dim O_M As Integer, I_M As Integer, PW As Integer

      ' Vertical and horizontal layouts swap which margin is applied first and which is applied
      ' last.
      If BBP.VertHort = 0 Then O_M = BBP.MarginOutside : I_M = BBP.MarginInside Else O_M = BBP.MarginInside : I_M = BBP.MarginOutside
      If BBP.Active = 1 And BBP.Position = plot_index Then

         X = X + O_M ' Add outside margin to X coordinate (either left or top side)

         ' Only part of the plot frame width goes before the boxes. The rest is added after them,
         ' so the frame's full width is counted once overall.
         PW = CInt(BBP.PlotFrame.Group(0).Style.Width / ConstantTable2.ConstantKeyValue(8))

         X = X + PW

         BBP.FrameLeftOrTop = X

         X = X + BBP.MarginBetween * 2

         BBP.BoxLeftOrTop = X

         ' Single groups, and GroupType 1, take the space of one box. Otherwise boxes sit side by
         ' side, e.g. BoxWidth 20, box frame 2, MarginBetween 4 and 3 groups gives 3*22 + 2*4 =
         ' 74.
         If (NumGroups > 1) = False Or BBP.GroupType = 1 Then

            X = X + (BBP.BoxWidth + BBP.BoxFrame.Group(0).Style.Width)
         Else

            X = X + (BBP.BoxWidth + BBP.BoxFrame.Group(0).Style.Width) * NumGroups

            X = X + BBP.MarginBetween * (NumGroups - 1)

         End If

         X = X + BBP.MarginBetween * 2

         X = X + (BBP.PlotFrame.Group(0).Style.Width - PW)

         BBP.FrameRightOrBottom = X

         X = X + I_M

      End If

   End Sub

   Public Function GetTickmarkLength(ByVal TB As TickmarkStructure) As Integer

      GetTickmarkLength = 0

      ' A length counts only for an active tickmark whose Position lies in the 0 to 2 range, so
      ' other positions take no space.
      If TB.Active Then If PlotDrawingHelpers.IsBetween(TB.Position, 0, 2) Then GetTickmarkLength = TB.Length

   End Function

   Public Sub SyncAxisVisibility(ByRef T As BoundaryCalculator.GSPlotType)

      'Keep axis line and axis reference line synced

      AdjustTickOffsets(T.Axis(3).Line.Active, T.Axis(3).Ref.Active, T.Meta.ShowAxis(0), T.Meta.ShowAxis(1))
      ' Axis 3 is paired with ShowAxis 0 and 1, while axis 0 is paired with ShowAxis 3 and 2 in
      ' that order.
      AdjustTickOffsets(T.Axis(0).Line.Active, T.Axis(0).Ref.Active, T.Meta.ShowAxis(3), T.Meta.ShowAxis(2))

   End Sub

   Friend Sub EditTextLine(ByRef b As Button, ByRef TL As TextLineStructure, ByVal FontLine As String, ByVal variable As Integer)

      Dim RE As PASS_2025.TextFormatFrm2

      ' A clone is kept so the caller's line can be restored exactly when the dialog is cancelled.
      Dim OLD_FO As TextLineStructure = CType(TL.Clone, TextLineStructure)

      RE = My.Forms.TextFormatFrm2
      RE._selectionIndex = 0
      RE._fontName = FontLine
      RE.TextLine = CType(TL.Clone, TextLineStructure)
      RE._fontSize = variable

      RE.ShowDialog()

      If RE.Cancelled = True Then TL = CType(OLD_FO.Clone, TextLineStructure) Else TL = CType(RE.TextLine.Clone, TextLineStructure)

      RE.Dispose() : RE = Nothing

   End Sub

   Public Sub EditAxisParms(ByRef AX As AxisParmsType, ByRef AY As AxisParmsType, ByVal d As Integer, ByVal dd As Integer, ByRef Title As String, ByVal C As Integer)

      Dim AX_OFO As AxisParmsType = CType(AX.Clone, AxisParmsType)
      Dim AY_OFO As AxisParmsType = CType(AY.Clone, AxisParmsType)

      Dim RE As PASS_2025.TicksScaleNumberFrm2 = My.Forms.TicksScaleNumberFrm2

      RE._pageLabel = Title

      With RE
         ._primaryAxisParms = CType(AX.Clone, AxisParmsType)
      End With

      With RE
         ._secondaryAxisParms = CType(AY.Clone, AxisParmsType)
      End With

      RE._tickCount = d
      RE._selectedTick = dd
      RE._axisIndex = C

      RE.ShowDialog()

      ' When the form reports _isModified as True, both axes are reset from the clones taken
      ' before the dialog. Otherwise the form's edited copies are cloned back.
      If RE._isModified = True Then
         AX = CType(AX_OFO.Clone, AxisParmsType)
         AY = CType(AY_OFO.Clone, AxisParmsType)
      Else
         AX = CType(RE._primaryAxisParms.Clone, AxisParmsType)
         AY = CType(RE._secondaryAxisParms.Clone, AxisParmsType)
      End If

      RE.Dispose() : RE = Nothing

   End Sub

   Public Sub EditMetaSettings(ByRef B As MetaType, ByRef Title As String, ByVal TICKLINECOUNT As Integer)

      Dim Start_B As MetaType = CType(B.Clone, MetaType)

      Dim RE As PASS_2025.AxisExtendFrm2 = My.Forms.AxisExtendFrm2

      RE._titleText = Title

      With RE
         ._settings = CType(B.Clone, MetaType)
      End With

      RE._stateCode = TICKLINECOUNT

      RE.ShowDialog()

      ' The same pattern applies here: _isReady True restores the starting clone, and False takes
      ' the form's settings.
      If RE._isReady = True Then
         B = CType(Start_B.Clone, MetaType)
      Else
         B = CType(RE._settings.Clone, MetaType)
      End If

      RE.Dispose() : RE = Nothing

   End Sub

   Friend Sub EditNumberFormat(ByVal g As String, ByRef N As NumberFormatStructure, ByVal Width As Integer)

      Dim SaveState As NumberFormatStructure = CType(N.Clone, NumberFormatStructure)

      Dim RE As PASS_2025.NumberFormatFrm = My.Forms.NumberFormatFrm

      RE._formatMode = Width

      With RE
         ._numberFormat = CType(N.Clone, NumberFormatStructure)
      End With

      RE.Text = StringTable.GetString(1402806) & g

      ' Both dialog dimensions are scaled through MeasureHelper.ScaleX before it is shown.
      RE.Width = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(63), 0)
      RE.Height = MeasureHelper.ScaleX(ConstantTable2.ConstantHashValue(1150), 0)

      RE.ShowDialog()

      ' _isDirty True restores the saved format. Otherwise the form's format is cloned back.
      If RE._isDirty = True Then
         N = CType(SaveState.Clone, NumberFormatStructure)
      Else
         N = CType(RE._numberFormat.Clone, NumberFormatStructure)
      End If

      RE.Dispose() : RE = Nothing

   End Sub

   Public Sub RemoveActiveLineAt(ByRef AX_ACTIVE_DATES As Integer, ByVal CUR_ACTIVE_DATE As Integer, ByRef AACTIVE_DATES() As ActiveLineStructure)

      Dim J As Integer

      If AX_ACTIVE_DATES > 0 Then

         ' The array is used as 1-based with the count as its upper bound. An index equal to the
         ' count skips the shift and just drops the last element.
         If CUR_ACTIVE_DATE < 0 Then Exit Sub

         If CUR_ACTIVE_DATE > AX_ACTIVE_DATES Then Exit Sub

         ' Each later entry moves down one slot as a clone. For example, with count 3 and index 1,
         ' entries 2 and 3 move to slots 1 and 2, then the count becomes 2.
         For J = CUR_ACTIVE_DATE To AX_ACTIVE_DATES - 1 : AACTIVE_DATES(J) = CType(AACTIVE_DATES(J + 1).Clone, ActiveLineStructure) : Next

         AX_ACTIVE_DATES = AX_ACTIVE_DATES - 1

         ' ReDim Preserve trims the array to the new count, keeping the count and the upper bound
         ' equal.
         ReDim Preserve AACTIVE_DATES(AX_ACTIVE_DATES)

      End If

   End Sub

   Public Sub RemoveLegendGroupAt(ByRef NumLegendGroups As Integer, ByVal FieldPos As Integer, ByRef ALegendGroup() As LegendGroupType2)

      Dim J As Integer

      If NumLegendGroups > 0 Then

         If FieldPos < 0 Then Exit Sub

         If FieldPos > NumLegendGroups Then Exit Sub

         ' Same shift-and-shrink as the active lines. Because J + 1 reaches the count, the array's
         ' upper bound must be at least the count.
         For J = FieldPos To NumLegendGroups - 1 : ALegendGroup(J) = CType(ALegendGroup(J + 1).Clone, LegendGroupType2) : Next

         NumLegendGroups = NumLegendGroups - 1

         ReDim Preserve ALegendGroup(NumLegendGroups)

      End If

   End Sub

   Public Sub RemoveSymbolAt(ByRef NumSymbols As Integer, ByVal FieldPos As Integer, ByRef ASymbol() As SymbolStructure)

      Dim J As Integer

      If NumSymbols > 0 Then

         If FieldPos < 0 Then Exit Sub

         If FieldPos > NumSymbols Then Exit Sub

         ' Same shift-and-shrink for symbols. Later symbols are cloned down one slot before the
         ' array is cut to NumSymbols.
         For J = FieldPos To NumSymbols - 1 : ASymbol(J) = CType(ASymbol(J + 1).Clone, SymbolStructure) : Next

         NumSymbols = NumSymbols - 1

         ReDim Preserve ASymbol(NumSymbols)

      End If

   End Sub

End Module
