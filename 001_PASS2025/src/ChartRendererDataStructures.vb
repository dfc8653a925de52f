Partial Module ChartRenderer

  Partial Public Structure SymbolStructure2

    Friend Sub ParseSymbol(ByVal sToken As String)

      Dim Count As Integer

      Dim sDelim As String = GlobalState.SymbolDelimiter

      Dim vToken() As String = {"xxxx"}
      Dim c As Integer = DelimitedTextParser.Split(sToken, sDelim, vToken)

      ' Text too short to hold the base fields only resets the colour through ApplyArgbColor.
      ' Every other field keeps its previous value.
      If c <= ConstantTable2.ConstantHashValue(25) Then
        Call ApplyArgbColor(ConstantTable2.ConstantHashValue(161), Color.LightGray)
        Exit Sub
      End If

      ' Tokens are read from index 0 in the same order SerializeSymbol writes them. The first ten
      ' (Version through Fill) are always present.
      Count = 0
      Version = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      ' CInt rounds to a whole number, so fractional widths and sizes do not survive a read. 10.5
      ' becomes 10 and 11.5 becomes 12.
      BorderWidth = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      FontSize = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))  'Not in ver 1
      Count += 1
      PcntSize = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      Radius = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      ' The token is a packed ARGB integer from Color.ToArgb, so alpha travels with it. Opaque red
      ' is -65536.
      BorderColor = Color.FromArgb(CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count))))
      Count += 1
      Shape.Value = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      Shape.FontName = vToken(Count)
      Count += 1
      Shape.Text = vToken(Count)
      Count += 1
      Fill.ParseFill(vToken(Count))

      ' Tokens 10 and 11 hold the two transparencies. Older text without them gets 0 for both and
      ' stops here, so ShapeType and the character fields keep their previous values.
      If c > 10 Then
        Count += 1
        BorderColorTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        FillTransparency = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Else
        BorderColorTransparency = 0
        FillTransparency = 0
        Exit Sub
      End If

      ' Token 12 is ShapeType. When it is absent, the read stops without touching CharacterSet,
      ' CodePage or Alphabet.
      If c > 12 Then
        Count += 1
        Shape.ShapeType = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Else
        Shape.ShapeType = 0
        Exit Sub
      End If

      ' Tokens 13 to 15 are the newest group. Text that lacks them gets 0 for all three.
      If c > 13 Then
        Count += 1
        Shape.CharacterSet = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        Shape.CodePage = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
        Count += 1
        Shape.Alphabet = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Else
        Shape.CharacterSet = 0
        Shape.CodePage = 0
        Shape.Alphabet = 0
      End If

    End Sub

    ''' <summary>
    ''' The field order must match ParseSymbol. A new field belongs at the end, with its own count
    ''' check in ParseSymbol, so shorter text still reads.
    ''' </summary>
    Friend Function SerializeSymbol() As String

      Dim s As String
      Dim sDelim As String = GlobalState.SymbolDelimiter

      s = Version.ToString & sDelim & BorderWidth.ToString
      s += sDelim & FontSize.ToString
      s += sDelim & PcntSize.ToString
      s += sDelim & Radius.ToString
      s += sDelim & BorderColor.ToArgb.ToString
      s += sDelim & Shape.Value.ToString
      s += sDelim & Shape.FontName
      s += sDelim & Shape.Text
      s += sDelim & Fill.Serialize
      s += sDelim & BorderColorTransparency.ToString
      s += sDelim & FillTransparency.ToString
      s += sDelim & Shape.ShapeType.ToString
      s += sDelim & Shape.CharacterSet.ToString
      s += sDelim & Shape.CodePage.ToString
      s += sDelim & Shape.Alphabet.ToString
      Return s

    End Function

  End Structure

  <Serializable()>
  Public Structure PlotArrayType2
    Implements ICloneable

    Public Fitted As Double
    Public Weight As Double
    Public XValue As Object
    Public YValue As Object
    Public ZValue As Object
    Public Resid As Double
    Public RStudent As Double
    Public Row As Integer
    Public XScaled As Double
    Public YScaled As Double
    Public ZScaled As Double

    Public Group As Integer
    Public Subject As Integer
    Public Group1 As Integer
    Public Group2 As Integer
    Public Group3 As Integer
    Public Group4 As Integer
    Public Text As String
    Public Censor As Integer

    Public Changed As Integer

    Public ErrX As ErrorDataType
    Public ErrY As ErrorDataType
    Public ErrZ As ErrorDataType
    Public GroupSequences() As GrpSeqDataType

    ''' <summary>
    ''' A field-by-field copy. The Object values and the strings are assigned by reference, not
    ''' duplicated.
    ''' </summary>
    Friend Function Clone() As Object
      Dim T As New PlotArrayType2
      T.Fitted = Fitted
      T.Weight = Weight
      T.XValue = XValue
      T.YValue = YValue
      T.ZValue = ZValue
      T.Resid = Resid
      T.RStudent = RStudent
      T.Row = Row
      T.XScaled = XScaled
      T.YScaled = YScaled
      T.ZScaled = ZScaled
      T.Group = Group
      T.Subject = Subject
      T.Group1 = Group1
      T.Group2 = Group2
      T.Group3 = Group3
      T.Group4 = Group4
      T.Text = Text
      T.Censor = Censor
      T.Changed = Changed
      T.ErrX = ErrX.Clone
      T.ErrY = ErrY.Clone
      T.ErrZ = ErrZ.Clone
      ' Array.Clone is shallow. The copy gets a new array, but any reference-type members inside
      ' its elements are still shared. A Nothing array stays Nothing.
      If Not GroupSequences Is Nothing Then T.GroupSequences = GroupSequences.Clone

      Return T
    End Function

    ''' <summary>
    ''' Callers going through ICloneable receive the structure boxed as Object and must convert it
    ''' back.
    ''' </summary>
    Private Function ICloneable_Clone1() As Object Implements ICloneable.Clone
      Return Me.Clone

    End Function

  End Structure

  <Serializable()>
  Public Structure LineType2
    Implements ICloneable

    Public Version As Integer
    Public Active As Integer
    Public Alpha As Double
    Public ID As Integer
    Public Length As Integer
    Public Line As LineGroupsStructure2
    Public LineAddEnds As LineAddEndsType2
    Public NumCalcs As Integer
    Public Option1 As Integer
    Public Option2 As Integer
    Public Option3 As Integer
    Public Pen2 As PenType2
    Public StartX As Integer
    Public EndX As Integer
    Public StartY As Integer
    Public EndY As Integer

    Public Function Clone() As Object Implements System.ICloneable.Clone
      Dim T As New LineType2
      T.Version = Version
      T.Active = Active
      T.Alpha = Alpha
      T.ID = ID
      T.Length = Length
      ' Nested records go through their own Clone rather than plain assignment.
      T.Line = Line.Clone
      T.LineAddEnds = LineAddEnds.Clone
      T.NumCalcs = NumCalcs
      T.Option1 = Option1
      T.Option2 = Option2
      T.Option3 = Option3
      T.Pen2 = Pen2.Clone
      T.StartX = StartX
      T.EndX = EndX
      T.StartY = StartY
      T.EndY = EndY

      Return T
    End Function

    ''' <summary>
    ''' The fields are read in the order SerializeLine writes them.
    ''' </summary>
    Friend Sub ParseLine(ByVal sToken As String)

      Dim Count As Integer

      Dim sDelim As String = GlobalState.LineDelimiter

      Dim vToken() As String = {"xxxx"}

      ' Text with eight tokens or fewer is treated as having no saved line. Every field is reset
      ' to its default, and Length falls back to 1 rather than 0.
      If DelimitedTextParser.Split(sToken, sDelim, vToken) <= 8 Then
        Version = 0
        Active = 0
        Line.ParseGroups(StringTable.GetString(1351184))
        LineAddEnds.SetActive(0)
        Option1 = 0
        Option2 = 0
        Option3 = 0
        Alpha = ConstantTable2.ConstantKeyValue(55)
        NumCalcs = ConstantTable2.ConstantHashValue(65)
        Pen2.ParseSettings(StringTable.GetString(1351184))
        Length = 1
        StartX = 0
        EndX = 0
        StartY = 0
        EndY = 0
        Exit Sub
      End If

      Count = 0

      Count += 1
      Version = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      Active = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      Line.ParseGroups(vToken(Count))
      Count += 1
      LineAddEnds.ParseAddEnds(vToken(Count))
      Count += 1
      Option1 = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      Option2 = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      Option3 = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      Alpha = CDbl(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      NumCalcs = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      Pen2.ParseSettings(vToken(Count))
      Count += 1
      Length = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      StartX = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      EndX = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      StartY = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))
      Count += 1
      EndY = CInt(ShapeDataIo.ParseNumericOrDefault(vToken(Count)))

    End Sub

    ''' <summary>
    ''' This writes fifteen tokens, so its own output always passes the eight-token check in
    ''' ParseLine.
    ''' </summary>
    Friend Function SerializeLine() As String

      Dim s As String
      Dim sDelim As String = GlobalState.LineDelimiter

      s = Version.ToString & sDelim & Active.ToString
      s += sDelim & Line.ToSettingString
      s += sDelim & LineAddEnds.Serialize
      s += sDelim & Option1.ToString
      s += sDelim & Option2.ToString
      s += sDelim & Option3.ToString
      ' Double.ToString uses the current culture. Under a comma-decimal culture, 0.05 is written
      ' as "0,05".
      s += sDelim & Alpha.ToString
      s += sDelim & NumCalcs.ToString
      s += sDelim & Pen2.ToSerializedString
      s += sDelim & Length.ToString
      s += sDelim & StartX.ToString
      s += sDelim & EndX.ToString
      s += sDelim & StartY.ToString
      s += sDelim & EndY.ToString

      Return s

    End Function

  End Structure

  <Serializable()>
  Partial Public Structure MetaType2
    Implements ICloneable

    Public HiHort As Integer
    Public HiVert As Integer
    Public LoHort As Integer
    Public LoVert As Integer
    Public HighGroup As Integer
    Public LowGroup As Integer
    Public HiNum As Integer
    Public LoNum As Integer

    Public Rotated As Boolean
    Public HortDirection As Integer
    Public VertDirection As Integer

    Public TitleTop2 As Integer
    Public TitleBottom1 As Integer
    Public TitleBottom2 As Integer
    Public TitleLeft1 As Integer
    Public TitleLeft2 As Integer
    Public TitleRight1 As Integer
    Public TitleRight2 As Integer

    'New for ver5

    ''' <summary>
    ''' Each array is copied with Array.Clone. They hold only Integer or Double, so the copy can be
    ''' edited without changing the source. Arrays that are Nothing stay Nothing rather than
    ''' becoming empty.
    ''' </summary>
    Friend Function Clone() As Object
      Dim T As New MetaType2
      T.Version = Version

      If Not AxisLoc Is Nothing Then T.AxisLoc = AxisLoc.Clone
      If Not iAxisActive Is Nothing Then T.iAxisActive = iAxisActive.Clone
      If Not AxisLineLoc Is Nothing Then T.AxisLineLoc = AxisLineLoc.Clone
      If Not AxisLabelLoc Is Nothing Then T.AxisLabelLoc = AxisLabelLoc.Clone
      If Not AxisExactLoc Is Nothing Then T.AxisExactLoc = AxisExactLoc.Clone
      If Not Title1 Is Nothing Then T.Title1 = Title1.Clone
      If Not Title2 Is Nothing Then T.Title2 = Title2.Clone

      T.XAxisIndex = Me.XAxisIndex
      T.YAxisIndex = Me.YAxisIndex
      If Not iPlot Is Nothing Then T.iPlot = iPlot.Clone

      If Not iExtend Is Nothing Then T.iExtend = iExtend.Clone
      If Not iExtendActive Is Nothing Then T.iExtendActive = iExtendActive.Clone
      T.HiHort = HiHort
      T.HiVert = HiVert
      T.LoHort = LoHort
      T.LoVert = LoVert
      T.HighGroup = HighGroup
      T.LowGroup = LowGroup
      T.HiNum = HiNum
      T.LoNum = LoNum

      T.Rotated = Rotated
      T.HortDirection = HortDirection
      T.VertDirection = VertDirection

      T.Bottom = Bottom
      If Not Intercept Is Nothing Then T.Intercept = Intercept.Clone
      T.LegendTop = LegendTop
      T.LegendLeft = LegendLeft
      T.LegendLength = LegendLength
      T.Placement = Placement
      T.RightEdge = RightEdge
      If Not ShowAxis Is Nothing Then T.ShowAxis = ShowAxis.Clone
      T.ShowLegend = ShowLegend

      If Not Slope Is Nothing Then T.Slope = Slope.Clone
      T.TitleTop2 = TitleTop2
      T.TitleBottom1 = TitleBottom1
      T.TitleBottom2 = TitleBottom2
      T.TitleLeft1 = TitleLeft1
      T.TitleLeft2 = TitleLeft2
      T.TitleRight1 = TitleRight1
      T.TitleRight2 = TitleRight2

      ' Max and Min are copied the same way. Records of earlier versions may leave them Nothing.
      If Not Max Is Nothing Then T.Max = Max.Clone
      If Not Min Is Nothing Then T.Min = Min.Clone

      Return T
    End Function

    Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
      Return Me.Clone
    End Function

  End Structure

End Module
