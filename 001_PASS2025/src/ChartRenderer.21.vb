Partial Module ChartRenderer
    ''' <summary>
    ''' Grid line settings that can be copied, turned into delimited text and read back, or filled
    ''' from a numbered preset.
    ''' </summary>
    <Serializable()> Public Structure GridParmsType2
        Implements ICloneable

        Dim Version As Integer
        Dim Line As LineGroupsStructure2
        Dim LineAddEnds As LineAddEndsType2
        Dim Color As Integer
        Dim Pattern As Integer
        Dim Active As Integer
        Dim Width As Integer

        ''' <summary>
        ''' Line and LineAddEnds are cloned through their own Clone methods rather than assigned, so
        ''' that any reference fields inside them are not shared with the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim BL As New GridParmsType2
            BL.Version = Version
            BL.Line = CType(Line.Clone, LineGroupsStructure2)
            BL.LineAddEnds = CType(LineAddEnds.Clone, LineAddEndsType2)
            BL.Color = Color
            BL.Pattern = Pattern
            BL.Active = Active
            BL.Width = Width
            Return BL
        End Function

        Friend Sub ReadGridParms(ByVal DefaultOption As Integer)
            Const DEFAULT_GRID_HORZ_ACTIVE As Integer = 0
            Dim Index As Integer
            Dim Direction As Integer

            ' Active is set to 0 before the option is checked. An option outside 0 to 2 exits with
            ' Line and LineAddEnds unchanged, but Active is still 0.
            Active = DEFAULT_GRID_HORZ_ACTIVE
            Select Case DefaultOption
                ' Options 0 and 1 differ only in Direction. Option 2 builds the groups through
                ' InitializeGroups and turns the end additions off.
                Case 0
                    Direction = 5
                    Index = 1
                    Line.SetLineGroups(Index, CType(Direction, PASS_2025.Enums._LineDirection), 1, System.Drawing.Color.LightGray)
                    LineAddEnds.SetActive(1)
                Case 1
                    Direction = 3
                    Index = 1
                    Line.SetLineGroups(Index, CType(Direction, PASS_2025.Enums._LineDirection), 1, System.Drawing.Color.LightGray)
                    LineAddEnds.SetActive(1)
                Case 2
                    Index = ConstantTable2.ConstantHashValue(149)
                    Direction = 5
                    Line.InitializeGroups(Index, 1, Direction, 0, 0, 1, 1, System.Drawing.Color.LightGray)
                    LineAddEnds.SetActive(0)
                Case Else
                    Exit Sub
            End Select
        End Sub

        Friend Sub ParseFromString(ByVal sLine As String)
            Dim sT(0) As String

            sT(0) = StringTable.GetString(1356536)
            Dim I As Integer
            ' Only a split that yields more than one field is read as saved data. Anything else,
            ' including an empty line, falls through to the defaults below.
            If DelimitedTextParser.ParseData(sLine, GlobalState.StringDelimit, sT) > 1 Then
                ' The fields are read in the same order Serialize writes them. Any field added to
                ' one must be added at the same position in the other.
                I = 0
                I = I + 1
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
                I = I + 1
                Line.ParseGroups(sT(I))
                I = I + 1
                LineAddEnds.ParseAddEnds(sT(I))
                I = I + 1
                Color = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
                I = I + 1
                Pattern = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
                I = I + 1
                Active = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
                I = I + 1
                Width = CInt(ShapeDataIo.ParseNumericOrDefault(sT(I)))
            Else
                ' This default branch never assigns Color, so Color keeps whatever value the
                ' structure held before the call.
                Version = 0
                Line.ParseGroups(StringTable.GetString(1356695))
                With LineAddEnds
                    .Active = 1
                    .AddToStart = 0
                    .AddToEnd = 0
                End With
                Pattern = 0
                Active = 1
                Width = 1
            End If
        End Sub

        ''' <summary>
        ''' The fields are joined with StringDelimit in the order ParseFromString reads them back.
        ''' The Line and LineAddEnds texts are embedded as single fields.
        ''' </summary>
        Friend Function Serialize() As String
            Dim sT As String
            Dim sTab As String
            sT = Version.ToString
            sTab = GlobalState.StringDelimit
            sT = sT & sTab & Line.ToSettingString
            sT = sT & sTab & LineAddEnds.Serialize
            sT = sT & sTab & Color.ToString
            sT = sT & sTab & Pattern.ToString
            sT = sT & sTab & Active.ToString
            sT = sT & sTab & Width.ToString
            Return sT
        End Function

    End Structure


    <Serializable()> Partial Public Structure LineStructure
        Implements ICloneable

        ''' <summary>
        ''' Line appearance made up of a fill, a style with arrows and a dash pattern, plus
        ''' transparency and text.
        ''' </summary>
        Dim Version, FillType As Integer
        Dim Fill As FillStructure2
        Dim StyleType As Integer
        Dim Style As LineStyleStructure2
        Dim Transparency, TransparencyType, WidthType As Integer
        Dim Text As String

        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim Line As New LineStructure
            Line.Version = Version
            Line.FillType = FillType
            Line.Fill = CType(Fill.Clone, FillStructure2)
            Line.StyleType = StyleType
            Line.Style = CType(Style.Clone, LineStyleStructure2)
            Line.Transparency = Transparency
            Line.TransparencyType = TransparencyType
            Line.WidthType = WidthType
            Line.Text = Text
            Return Line
        End Function

        ''' <summary>
        ''' Only the first dash and space are set, both to 2. The other dash and space fields,
        ''' FillType, StyleType, TransparencyType and WidthType keep their previous values.
        ''' </summary>
        Friend Sub ReadLineStyle(ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal patternChoice As Integer, ByVal lineWidth As Integer, ByVal solidColor As System.Drawing.Color)
            Version = 0
            Transparency = 0
            Text = ""
            With Style
                .BeginArrow = beginArrow
                .EndArrow = endArrow
                .Pattern.PatternChoice = patternChoice
                .Pattern.Space1 = 2
                .Pattern.Dash1 = 2
                .Width = NumericHelpers.MaxIntValue(lineWidth, 1)
            End With
            Fill.SetSolidColor(solidColor)
        End Sub

        Friend Sub SetLineDefaults(ByVal beginArrow As Integer, ByVal endArrow As Integer, ByVal patternChoice As Integer, ByVal lineWidth As Integer, ByVal fillSettings As FillStructure2)
            Version = 0
            Transparency = 0
            Text = ""
            ' The fill is cloned so the line does not share gradient or coordinate arrays with the
            ' caller's fill.
            Fill = CType(fillSettings.Clone, FillStructure2)
            With Style
                .BeginArrow = beginArrow
                .EndArrow = endArrow
                .Pattern.PatternChoice = patternChoice
                .Pattern.Space1 = 2
                .Pattern.Dash1 = 2
                .Width = NumericHelpers.MaxIntValue(lineWidth, 1)
            End With
        End Sub

    End Structure

    <Serializable()> Public Structure FillStructure2
        Implements ICloneable

        Dim Angle, AngleLast As Single
        Dim AbsCenter As PointF
        Dim Bounds As RectangleF
        Dim BrushType As Integer
        Dim Center As PointF
        Dim CenterAngle As Single
        Dim CenterFlag As Integer
        Dim CenterLast As PointF
        Dim Gradient As GradientStructure2
        Dim GradientType As Integer
        Dim Initialized As Boolean
        Dim IsColorBar As Boolean
        Dim LineWidth As Integer
        Dim Nodes As Integer
        Dim SolidColor As System.Drawing.Color
        Dim Version As Integer
        Dim X(), Y() As Single

        ''' <summary>
        ''' Only these eight values are written. Bounds, the centre history, Nodes, LineWidth and
        ''' the X and Y arrays are not saved. SolidColor goes out as its ARGB integer, so alpha is
        ''' kept. Items are joined with FieldDelimit, not StringDelimit.
        ''' </summary>
        Friend Function Serialize() As String
            Dim O As String
            Dim C As String
            O = Version.ToString
            C = GlobalState.FieldDelimit
            O = O & C & BrushType.ToString
            O = O & C & GradientType.ToString
            O = O & C & Angle.ToString
            O = O & C & Center.X.ToString
            O = O & C & Center.Y.ToString
            O = O & C & SolidColor.ToArgb.ToString
            O = O & C & Gradient.ToSettingString
            Return O
        End Function

        ''' <summary>
        ''' Assigning the structure directly would share the X, Y and gradient arrays between the
        ''' two copies. Here each array is cloned, and a Nothing array stays Nothing in the copy.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim F As New FillStructure2

            F.Angle = Angle
            F.AngleLast = AngleLast
            F.AbsCenter = AbsCenter
            F.Bounds = Bounds
            F.BrushType = BrushType
            F.Center = Center
            F.CenterAngle = CenterAngle
            F.CenterFlag = CenterFlag
            F.CenterLast = CenterLast
            F.Gradient = CType(Gradient.Clone, GradientStructure2)
            F.GradientType = GradientType
            F.Initialized = Initialized
            F.IsColorBar = IsColorBar
            F.LineWidth = LineWidth
            F.Nodes = Nodes
            F.SolidColor = SolidColor
            F.Version = Version
            If Not X Is Nothing Then
                F.X = CType(X.Clone, Single())
            End If
            If Not Y Is Nothing Then
                F.Y = CType(Y.Clone, Single())
            End If

            Return F
        End Function

    End Structure


    Partial Public Structure GradientStructure2

        Friend Sub ReadGradient(ByVal BeginColor_ As Integer, ByVal MiddleColor_ As Integer, ByVal EndColor_ As Integer)
            Version = 0
            PointCount = 3
            ' ReDim Color(PointCount) creates PointCount + 1 elements and stop 0 is left unused.
            ' For example, PointCount = 3 gives indexes 0 to 3 with stops in 1 to 3. Position is
            ' sized the same way so both arrays stay the same length.
            ReDim Color(PointCount)
            Color(1) = System.Drawing.Color.FromArgb(BeginColor_)
            Color(2) = System.Drawing.Color.FromArgb(MiddleColor_)
            Color(3) = System.Drawing.Color.FromArgb(EndColor_)
            ReDim Position(PointCount)
            Position(1) = ConstantTable2.ConstantSingleValue(15)
            Position(2) = ConstantTable2.ConstantSingleValue(2)
            Position(3) = ConstantTable2.ConstantSingleValue(0)
        End Sub

        Friend Sub ReadGradientColors(ByVal atmosphereColor As System.Drawing.Color, ByVal AtmosphereColorMix As System.Drawing.Color, ByVal AtmosphereColorHorizon As System.Drawing.Color)
            Version = 0
            PointCount = 3
            ReDim Color(PointCount)
            Color(1) = atmosphereColor
            Color(2) = AtmosphereColorMix
            Color(3) = AtmosphereColorHorizon
            ReDim Position(PointCount)
            Position(1) = ConstantTable2.ConstantSingleValue(15)
            Position(2) = ConstantTable2.ConstantSingleValue(2)
            Position(3) = ConstantTable2.ConstantSingleValue(0)
        End Sub

        ''' <summary>
        ''' This fills five stops, with the surface colours following the three atmosphere colours.
        ''' </summary>
        Friend Sub ReadGradientStops(ByVal atmosphereColor As System.Drawing.Color, ByVal AtmosphereColorMix As System.Drawing.Color, ByVal AtmosphereColorHorizon As System.Drawing.Color, ByVal SurfaceColorHorizon As System.Drawing.Color, ByVal SurfaceColor As System.Drawing.Color)
            Version = 0
            PointCount = 5
            ReDim Color(PointCount)
            Color(1) = atmosphereColor
            Color(2) = AtmosphereColorMix
            Color(3) = AtmosphereColorHorizon
            Color(ConstantTable2.ConstantHashValue(7)) = SurfaceColorHorizon
            Color(5) = SurfaceColor
            ReDim Position(PointCount)
            Position(1) = ConstantTable2.ConstantSingleValue(15)
            Position(2) = ConstantTable2.ConstantSingleValue(1)
            Position(3) = ConstantTable2.ConstantSingleValue(2)
            Position(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantSingleValue(78)
            Position(5) = ConstantTable2.ConstantSingleValue(0)
        End Sub

        Friend Sub ReadLineColors(ByVal Color1_ As Integer, ByVal Color2_ As Integer, ByVal Color3_ As Integer, ByVal Color4_ As Integer, ByVal Color5_ As Integer, ByVal Color6_ As Integer)
            Version = 0
            ' The same ConstantHashValue(8) is used as the count and as the index of the last
            ' colour and position, so the last stop always sits at PointCount.
            PointCount = ConstantTable2.ConstantHashValue(8)
            ReDim Color(PointCount)
            Color(1) = System.Drawing.Color.FromArgb(Color1_)
            Color(2) = System.Drawing.Color.FromArgb(Color2_)
            Color(3) = System.Drawing.Color.FromArgb(Color3_)
            Color(ConstantTable2.ConstantHashValue(7)) = System.Drawing.Color.FromArgb(Color4_)
            Color(5) = System.Drawing.Color.FromArgb(Color5_)
            Color(ConstantTable2.ConstantHashValue(8)) = System.Drawing.Color.FromArgb(Color6_)
            ReDim Position(PointCount)
            Position(1) = ConstantTable2.ConstantSingleValue(15)
            Position(2) = ConstantTable2.ConstantSingleValue(79)
            Position(3) = ConstantTable2.ConstantSingleValue(80)
            Position(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantSingleValue(81)
            Position(5) = ConstantTable2.ConstantSingleValue(38)
            Position(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantSingleValue(0)
        End Sub

    End Structure

    <Serializable()> Public Structure LineStyleStructure2
        Implements ICloneable

        Dim Width, BeginArrow, EndArrow As Integer
        Dim Pattern As PatternStructure2

        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim L As New LineStyleStructure2
            L.Width = Width
            L.BeginArrow = BeginArrow
            L.EndArrow = EndArrow
            L.Pattern = CType(Pattern.Clone, PatternStructure2)
            Return L
        End Function

    End Structure

    <Serializable()> Public Structure PatternStructure2
        Implements ICloneable

        Dim PatternChoice As Integer
        Dim LastNonZero As Integer
        Dim DashArray() As Single
        Dim Dash1, Space1, Dash2, Space2, Dash3, Space3, Dash4, Space4 As Integer
        Dim Dash5, Space5, Dash6, Space6, Dash7, Space7, Dash8, Space8 As Integer

        ''' <summary>
        ''' DashArray is the only reference field in this structure, so it is copied when present.
        ''' The sixteen dash and space integers are copied by value.
        ''' </summary>
        Public Function Clone() As Object Implements System.ICloneable.Clone
            Dim P As New PatternStructure2
            P.PatternChoice = PatternChoice
            P.LastNonZero = LastNonZero
            If Not DashArray Is Nothing Then
                P.DashArray = CType(DashArray.Clone, Single())
            End If
            P.Dash1 = Dash1
            P.Dash2 = Dash2
            P.Dash3 = Dash3
            P.Dash4 = Dash4
            P.Dash5 = Dash5
            P.Dash6 = Dash6
            P.Dash7 = Dash7
            P.Dash8 = Dash8
            P.Space1 = Space1
            P.Space2 = Space2
            P.Space3 = Space3
            P.Space4 = Space4
            P.Space5 = Space5
            P.Space6 = Space6
            P.Space7 = Space7
            P.Space8 = Space8

            Return P
        End Function

    End Structure


End Module
