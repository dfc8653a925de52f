Partial Module ChartRenderer
    Partial Public Structure FontType2
        Implements ICloneable

        ''' <summary>
        ''' Fills the font fields from text written by Serialize, split on GlobalState.Delimiter2
        ''' and read from u(0) in the same order.
        ''' </summary>
        Friend Sub ParseFontFields(ByVal s As String)
            Dim u() As String
            Dim nc, Pos As Integer

            ' The array holds one element before Tally2 receives it, so it is never Nothing when
            ' passed in.
            ReDim u(0)
            u(0) = " "
            nc = DelimitedTextParser.Tally2(s, GlobalState.Delimiter2, u)

            ' Fewer than two fields, including empty text, gives defaults instead: every number 0,
            ' an empty name and Size 10.
            If nc > 1 Then
                Pos = 0
                Version = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Angle = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Bold = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                ' The name is stored as split, with no numeric conversion.
                FontName = u(Pos)
                Pos = Pos + 1
                ScreenFontNumber = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                PrinterFontNumber = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Italics = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Size = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
                Pos = Pos + 1
                Underline = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Else
                Version = 0
                Angle = 0
                Bold = 0
                FontName = ""
                ScreenFontNumber = 0
                PrinterFontNumber = 0
                Italics = 0
                Size = 10
                Underline = 0
            End If
        End Sub

        ''' <summary>
        ''' Writes nine fields joined by Delimiter2. For example, with the delimiter shown as d, a
        ''' font named X with Size 12 and all other values 0 becomes "0d0d0dXd0d0d0d12d0".
        ''' </summary>
        Friend Function Serialize() As String
            Dim s As String
            s = GlobalState.Delimiter2

            ' FontName is written as is. If it contains Delimiter2, reading it back yields extra
            ' fields and every later value shifts by one.
            Serialize = Version.ToString + s + Angle.ToString + s + Bold.ToString + s + FontName + s + _
                      ScreenFontNumber.ToString + s + PrinterFontNumber.ToString + s + Italics.ToString + _
                      s + Size.ToString + s + Underline.ToString
        End Function

    End Structure

    ''' <summary>
    ''' Chart axis settings. Nested settings are structures with their own Clone and string methods,
    ''' so a copy or a round trip goes through each of them.
    ''' </summary>
    <Serializable> Public Structure AxisParmsType2
        Implements ICloneable
        Public Version As Integer
        Public Active As Integer
        Public Begin As Integer
        Public Color As Integer ' Color of the axis
        Public CrossesAxis As String ' Where does this axis intersect others
        Public DataBar As Bar0Type2
        Public DataTick As DataTickmarkStructure2
        Public DataTickLength As Integer ' How many units long
        Public EndPt As Integer
        Public GridMajor As GridParmsType2
        Public GridMinor As GridParmsType2
        Public Intercept As Double
        Public IsProbPlot As Integer
        Public Label As TextLineStructure2
        Public Level1 As Integer
        Public Level2 As Integer
        Public Line As LineGroupsStructure2
        Public LineAddEnds As LineAddEndsType2
        Public LogBaseId As Integer
        Public LogBaseIdOpposite As Integer
        Public LogFormat As Integer
        Public LogScaleActive As Integer
        Public Maximum As Double
        Public Minimum As Double
        Public PositionLabel As Integer 'Label position
        Public ProbScale As Integer 'Used in the probability plot
        Public ProbDistribution As Integer 'Used in the probability plot
        Public ProbShape As Double 'Used in the probability plot
        Public ProbLogGamma As Double 'Used in the probability plot
        Public Ref As RefStructure2
        Public RotationLabel As Integer
        Public Scale As Integer
        Public ScaleOpposite As Integer
        Public Slope As Double
        Public TickInfo As TickInfoStructure2
        Public TickMajor, TickMinor As TickmarkStructure2
        Public WhichAxis As Integer
        Public Width As Integer
        Public AX0, AX1, AY0, AY1, ADirection As Integer
        Public Orientation As Integer
        Public DisplayIndexes As Boolean

        ''' <summary>
        ''' Copies every field, including ones Parse2 and Serialize leave out. Each nested structure
        ''' is copied through its own Clone instead of plain assignment, so a clone can be edited
        ''' without touching the original's nested data.
        ''' </summary>
        Friend Function Clone() As Object
            Dim tClone As New AxisParmsType2

            With Me
                tClone.Version = .Version
                tClone.Active = .Active
                tClone.Begin = .Begin
                tClone.Color = .Color
                tClone.CrossesAxis = .CrossesAxis
                tClone.DataBar = CType(.DataBar.Clone, Bar0Type2)
                tClone.DataTick = CType(.DataTick.Clone, DataTickmarkStructure2)
                tClone.DataTickLength = .DataTickLength
                tClone.EndPt = .EndPt
                tClone.GridMajor = CType(.GridMajor.Clone, GridParmsType2)
                tClone.GridMinor = CType(.GridMinor.Clone, GridParmsType2)
                tClone.Intercept = .Intercept
                tClone.IsProbPlot = .IsProbPlot
                tClone.Label = CType(.Label.Clone, TextLineStructure2)
                tClone.Level1 = .Level1
                tClone.Level2 = .Level2
                tClone.Line = CType(.Line.Clone, LineGroupsStructure2)
                tClone.LineAddEnds = CType(.LineAddEnds.Clone, LineAddEndsType2)
                tClone.Maximum = .Maximum
                tClone.LogBaseIdOpposite = .LogBaseIdOpposite
                tClone.LogFormat = .LogFormat
                tClone.ProbLogGamma = .ProbLogGamma
                tClone.LogScaleActive = .LogScaleActive
                tClone.ProbShape = .ProbShape
                tClone.Minimum = .Minimum
                tClone.PositionLabel = .PositionLabel
                tClone.LogBaseId = .LogBaseId
                tClone.ProbDistribution = .ProbDistribution
                tClone.ProbScale = .ProbScale
                tClone.Ref = CType(.Ref.Clone, RefStructure2)
                tClone.RotationLabel = .RotationLabel
                tClone.Scale = .Scale
                tClone.ScaleOpposite = .ScaleOpposite
                tClone.Slope = .Slope
                tClone.TickInfo = CType(.TickInfo.Clone, TickInfoStructure2)
                tClone.TickMajor = CType(.TickMajor.Clone, TickmarkStructure2)
                tClone.TickMinor = CType(.TickMinor.Clone, TickmarkStructure2)
                tClone.WhichAxis = .WhichAxis
                tClone.Width = .Width
                tClone.AX1 = .AX1
                tClone.AY1 = .AY1
                tClone.ADirection = .ADirection
                tClone.AX0 = .AX0
                tClone.AY0 = .AY0
                tClone.DisplayIndexes = .DisplayIndexes
                tClone.Orientation = .Orientation
            End With

            Return tClone
        End Function

        ''' <summary>
        ''' ICloneable entry point, forwarding to the Friend Clone.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function

        ''' <summary>
        ''' Allocates the label arrays of both the axis label and the reference line's label.
        ''' </summary>
        Friend Sub AllocateLabelArrays()
            Label.AllocateArrays()
            Ref.Label.AllocateArrays()
        End Sub

        ''' <summary>
        ''' Reads text written by Serialize, split on GlobalState.Delimiter3. Nested values are
        ''' handed to their own parse methods.
        ''' </summary>
        Friend Sub Parse2(ByVal s As String)
            Dim u() As String
            Dim nc, Pos As Integer

            ReDim u(0)
            u(0) = " "
            ' The delimiter must differ from any delimiter the nested settings use inside their
            ' own strings, or this split breaks them apart.
            nc = DelimitedTextParser.Tally2(s, GlobalState.Delimiter3, u)

            ' At or below the field count from the constant table, every stored field is reset to
            ' defaults and the method exits before any u(Pos) is read.
            If nc <= ConstantTable2.ConstantHashValue(107) Then
                Version = 0
                Active = 0
                Begin = 0
                Color = 0
                CrossesAxis = ""
                DataBar.Parse("")
                DataTick.Parse("")
                DataTickLength = 0
                EndPt = 0
                GridMajor.ParseFromString("")
                GridMinor.ParseFromString("")
                Label.LoadFromString("")
                Level1 = 0
                Level2 = 0
                Line.ParseGroups("")
                ' The default keeps line end additions active with nothing added at either end.
                With LineAddEnds
                    .Active = 1
                    .AddToStart = 0
                    .AddToEnd = 0
                End With
                ' Maximum, Minimum and ProbShape all default to the same table constant. Scale
                ' defaults to 1, and the rest to 0 or empty.
                LogBaseId = ConstantTable2.ConstantHashValue(24)
                LogFormat = 0
                LogScaleActive = 0
                Maximum = ConstantTable2.ConstantKeyValue(5)
                Minimum = ConstantTable2.ConstantKeyValue(5)
                PositionLabel = 0
                ProbScale = 0
                ProbShape = ConstantTable2.ConstantKeyValue(5)
                Ref.LoadSettings("")
                RotationLabel = 0
                Scale = 1
                TickMajor.LoadFromString("")
                TickMinor.LoadFromString("")
                WhichAxis = 0
                Width = 0
                ' Intercept, Slope, IsProbPlot, ProbDistribution, ProbLogGamma, LogBaseIdOpposite,
                ' ScaleOpposite, the AX/AY values, ADirection, Orientation and DisplayIndexes are
                ' neither reset here nor read below, so they keep their current values.
                Exit Sub
            End If

            ' Reading starts at u(1), not u(0). The 31 values that follow take u(1) through u(31)
            ' in the order Serialize writes them.
            Pos = 0
            Pos = Pos + 1
            Version = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Active = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Begin = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Color = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            CrossesAxis = u(Pos)
            Pos = Pos + 1
            DataBar.Parse(u(Pos))
            Pos = Pos + 1
            DataTick.Parse(u(Pos))
            Pos = Pos + 1
            DataTickLength = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            EndPt = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            GridMajor.ParseFromString(u(Pos))
            Pos = Pos + 1
            GridMinor.ParseFromString(u(Pos))
            Pos = Pos + 1
            Label.LoadFromString(u(Pos))
            Pos = Pos + 1
            Level1 = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Level2 = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Line.ParseGroups(u(Pos))
            Pos = Pos + 1
            LineAddEnds.ParseAddEnds(u(Pos))
            Pos = Pos + 1
            LogBaseId = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            LogFormat = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            LogScaleActive = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Maximum = CDbl(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Minimum = CDbl(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            PositionLabel = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            ProbScale = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            ProbShape = CDbl(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Ref.LoadSettings(u(Pos))
            Pos = Pos + 1
            RotationLabel = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Scale = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            TickMajor.LoadFromString(u(Pos))
            Pos = Pos + 1
            TickMinor.LoadFromString(u(Pos))
            Pos = Pos + 1
            WhichAxis = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
            Pos = Pos + 1
            Width = CInt(ShapeDataIo.ParseNumericOrDefault(u(Pos)))
        End Sub

        ''' <summary>
        ''' Writes 31 fields joined by Delimiter3, in the order Parse2 reads them back. Fields
        ''' listed as left out of Parse2 are not written.
        ''' </summary>
        Friend Function Serialize() As String
            Dim s As String
            s = GlobalState.Delimiter3

            ' CrossesAxis is written raw. A Delimiter3 inside it would split into extra fields on
            ' reading.
            Serialize = Version.ToString + s + Active.ToString + s + Begin.ToString + s + Color.ToString + s + CrossesAxis + s + DataBar.Serialize + s + DataTick.Serialize + s + DataTickLength.ToString + s + EndPt.ToString + s + GridMajor.Serialize + s + GridMinor.Serialize + s + Label.ToDelimitedString + s + Level1.ToString + s + Level2.ToString + s + Line.ToSettingString + s + LineAddEnds.Serialize + s + LogBaseId.ToString + s + LogFormat.ToString + s + LogScaleActive.ToString + s + Maximum.ToString + s + Minimum.ToString + s + PositionLabel.ToString + s + ProbScale.ToString + s + ProbShape.ToString + s + Ref.SaveSettings + s + RotationLabel.ToString + s + Scale.ToString + s + TickMajor.ToSerializedString + s + TickMinor.ToSerializedString + s + WhichAxis.ToString + s + Width.ToString
        End Function
    End Structure

    ''' <summary>
    ''' Input options for a procedure's plots and fits, including group names, group variables and
    ''' per-factor level counts held in arrays.
    ''' </summary>
    <Serializable> Public Structure SpInParmsType2
        Implements ICloneable
        Public Agr As AgreementType
        Public Alpha As Double 'Alpha level
        Public CF As CFitType 'Curvilinear fitting information
        Public CG() As CFGroupType
        Public CurveFitFlag As Integer
        Public DataLabelVar As Integer 'Data for plotting text
        Public Deming As DemingRegType
        Public DontChangeModel As Integer 'Flag that is set when group variables must remain the same
        Public PPP As ProbPlotParmsType 'Stores graphic settings for probability plot
        Public EditInteractive As Integer
        Public Formtype As Integer 'What kind of spreadsheet form should be used
        Public GraphicsInitType As Integer 'a boolean flag for initialization of graphics
        Public GroupName() As String 'Name for each by group variable
        Public GroupVars() As Integer 'Store variables used for grouping
        Public Grp1Name(), Grp2Name(), Grp3Name(), Grp4Name() As String
        Public GSParms As SPL_GSType
        Public IndPlots As Integer 'FALSE for a grid of plots, TRUE for individual plots for each group
        Public Labels As LabelSubstitutesType2 'Used for substituting text in the graphs
        Public LegendFactorNo As Integer 'What factor does the legend refer to
        Public MaxGroupVars As Integer 'Maximum number of grouping variables
        Public MaxRows As Integer
        Public MetaFileName As String
        Public M As MRType2
        Public NoInt As Integer 'Boolean indicating whether or not to allow the intercept
        Public NumFactors As Integer 'Number of grouping variables for by groups
        Public NumGroups As Integer 'Number of groups to display
        Public NumGroupVars As Integer 'Number of grouping variables
        Public NumRows As Integer 'Number of rows
        Public NumGrp1s, NumGrp2s, NumGrp3s, NumGrp4s As Integer
        Public NumLevels() As Integer 'Number of levels/factor
        Public Overlay As Integer 'Are plots overlayed?
        Public OutMsg As String
        Public PlotSubType As Integer
        Public RadiusVar As Integer 'Radius for plotting (controls bubble size)
        Public ShowAlpha As Integer 'Flag to alter display settings for confidence intervals
        Public ShowNoInt As Integer 'Flag to choose between various models for regression
        Public ShowRadiusPct As Integer 'Indicates with the radius variable should be shown
        Public ValueLabels As Integer
        Public VariableLabels As Integer 'Indicates with variable names should be used in labels
        Public XGridValues As String 'Grid Values for the X axis
        Public XUseScale As Integer
        Public XAxisScale As Integer 'Boolean flag for when the X/Y axes use scales
        Public YAxisScale As Integer
        Public YUseScale As Integer
        Public ZMin As Double
        Public ZMax As Double
        Public ProcDataInputType As Integer 'Type of data being input, in, cc, delta
        Public YErrorInputType As Integer 'Type of error in y: Absolute, Relative, Percent Change, ppm
        Public XErrorInputType As Integer 'Type of error in x: Absolute, Relative, Percent Change, ppm
        Public OverrideLinReg As Integer

        ''' <summary>
        ''' Deep copy. Nested structures go through their own Clone, and each array gets a new
        ''' array, so resizing or editing a clone's array leaves the original alone.
        ''' </summary>
        Friend Function Clone() As Object
            ' Make a new instance of our structure.
            Dim tClone As New SpInParmsType2
            Dim i As Integer

            With tClone
                .Agr = CType(Agr.Clone, AgreementType)
                .Alpha = Alpha
                .CF = CType(CF.Clone, CFitType)
                ' Each curve fit group is cloned one by one, because copying the array alone would
                ' leave the elements' own nested data shared. A Nothing array stays Nothing in the
                ' copy. An empty array has an upper bound of -1, so ReDim gives an empty array and
                ' the loop does not run.
                If CG IsNot Nothing Then
                    ReDim .CG(CG.GetUpperBound(0))
                    For i = 0 To CG.GetUpperBound(0)
                        .CG(i) = CType(CG(i).Clone, CFGroupType)
                    Next i
                End If
                .CurveFitFlag = CurveFitFlag
                .DataLabelVar = DataLabelVar
                .Deming = CType(Deming.Clone, DemingRegType)
                .PPP = CType(PPP.Clone, ProbPlotParmsType)
                .DontChangeModel = DontChangeModel
                .EditInteractive = EditInteractive
                .Formtype = Formtype
                .GraphicsInitType = GraphicsInitType
                ' Array.Clone makes a new array holding the same elements. That is enough here
                ' because the elements are Integers or immutable Strings. A Nothing array stays
                ' Nothing in the copy.
                If GroupName IsNot Nothing Then .GroupName = CType(GroupName.Clone, String())
                If GroupVars IsNot Nothing Then .GroupVars = CType(GroupVars.Clone, Integer())
                If Grp1Name IsNot Nothing Then .Grp1Name = CType(Grp1Name.Clone, String())
                If Grp2Name IsNot Nothing Then .Grp2Name = CType(Grp2Name.Clone, String())
                If Grp3Name IsNot Nothing Then .Grp3Name = CType(Grp3Name.Clone, String())
                If Grp4Name IsNot Nothing Then .Grp4Name = CType(Grp4Name.Clone, String())
                .GSParms = CType(GSParms.Clone, SPL_GSType)
                .IndPlots = IndPlots
                .LegendFactorNo = LegendFactorNo
                .Labels = CType(Labels.Clone, LabelSubstitutesType2)
                .MaxGroupVars = MaxGroupVars

                .MaxRows = MaxRows
                .MetaFileName = MetaFileName
                .M = CType(M.Clone, MRType2)
                .NumGrp4s = NumGrp4s
                .NoInt = NoInt
                If NumLevels IsNot Nothing Then .NumLevels = CType(NumLevels.Clone, Integer())
                .NumGrp2s = NumGrp2s
                .NumGroupVars = NumGroupVars
                .NumRows = NumRows
                .NumGroups = NumGroups
                .NumGrp1s = NumGrp1s
                .NumFactors = NumFactors
                .NumGrp3s = NumGrp3s
                .Overlay = Overlay
                .ZMax = ZMax
                .ValueLabels = ValueLabels
                .OverrideLinReg = OverrideLinReg
                .XErrorInputType = XErrorInputType
                .YUseScale = YUseScale
                .ShowAlpha = ShowAlpha
                .ProcDataInputType = ProcDataInputType
                .XUseScale = XUseScale
                .RadiusVar = RadiusVar
                .OutMsg = OutMsg
                .PlotSubType = PlotSubType
                .YAxisScale = YAxisScale
                .ZMin = ZMin
                .ShowNoInt = ShowNoInt
                .YErrorInputType = YErrorInputType
                .XAxisScale = XAxisScale
                .ShowRadiusPct = ShowRadiusPct
                .XGridValues = XGridValues
                .VariableLabels = VariableLabels
            End With

            Return tClone
        End Function

        ''' <summary>
        ''' ICloneable entry point, forwarding to the Friend Clone.
        ''' </summary>
        Private Function ICloneable_Clone() As Object Implements ICloneable.Clone
            Return Clone()
        End Function
    End Structure

End Module
