' Prepares 3D scatter input and draws it onto a chart control. WriteRowEntries handles one curve:
' it records a unique metafile name, optionally opens the 3D scatter dialog for editing, and
' passes the result to UseDataSets. BuildPlot transforms the input rows, keeps only those valid on
' all three axes, and writes the resulting data ranges and counts into the plot settings. It then
' substitutes label text, draws through DrawPlot and restores the labels. FillPlotData generates
' evenly laid-out rows from the settings' DataLimits.
Partial Module ScatterPlot3DConverter
    ''' <summary>
    ''' Both S and the chart control are modified. Axis ranges, counts, group names and the metafile
    ''' name are written into S before DrawPlot runs.
    ''' </summary>
    Public Sub BuildPlot(ByRef SP As ScatterPlot3DInType, ByRef S As ScatterPlot3DType, ByRef MC As Nevron.Chart.WinForm.NChartControl)
        Dim IX, IY, IZ As Boolean
        Dim X, Y, Z As Double
        Dim mf As String
        Dim Symbol As System.Drawing.Graphics
        Dim surface(,) As Double
        Dim xValues(), yValues() As Double
        ' An existing file with the metafile name is removed first; an empty name skips the
        ' delete.
        If FileAndDialogHelper.GetLength(SP.Parameters.MetaFileName) <> 0 Then
            FileAndDialogHelper.DeleteFileIfExists(SP.Parameters.MetaFileName)
        End If
        S.MFName = SP.Parameters.MetaFileName
        ' The back X axis is paired with the front Y axis, and the front X axis with the back Y
        ' axis. Each axis is then initialized with its own index.
        PlotDrawingHelpers.CopyOppositeAxis(S.AxisXBack, S.AxisYFront)
        PlotDrawingHelpers.CopyOppositeAxis(S.AxisXFront, S.AxisYBack)
        InitializeAxis(2, S.AxisXBack)
        InitializeAxis(ConstantTable2.ConstantHashValue(12), S.AxisXFront)
        InitializeAxis(0, S.AxisYFront)
        InitializeAxis(1, S.AxisYBack)
        InitializeAxis(5, S.AxisZ)
        ' Group names are copied for groups 1 to NumGroups, so both Parameters.GroupName and
        ' Symbols.Group must reach that index.
        S.PlotData.NumGroups = SP.Parameters.NumGroups
        For g As Integer = 1 To S.PlotData.NumGroups
            S.Symbols.Group(g).Text = SP.Parameters.GroupName(g)
        Next
        Dim index As Integer = 0
        Dim plotPoints(SP.Parameters.NumRows) As ChartModel.PlotArrayType
        ' X uses the scale of the back X axis but the plot limits of the front X axis. Y takes
        ' both from the front Y axis, and Z takes both from the Z axis.
        Dim sx As Integer = S.AxisXBack.Scale, sy As Integer = S.AxisYFront.Scale, sz As Integer = S.AxisZ.Scale
        Dim minx As Double = S.AxisXFront.Ref.MinPlot
        Dim miny As Double = S.AxisYFront.Ref.MinPlot
        Dim minz As Double = S.AxisZ.Ref.MinPlot
        Dim maxx As Double = S.AxisXFront.Ref.MaxPlot
        Dim maxy As Double = S.AxisYFront.Ref.MaxPlot
        Dim maxz As Double = S.AxisZ.Ref.MaxPlot
        ' The running minimum and maximum start from two ConstantKeyValue entries and move only
        ' when a kept point lies beyond them.
        Dim mindx As Double = ConstantTable2.ConstantKeyValue(241), maxdx As Double = ConstantTable2.ConstantKeyValue(240)
        Dim mindy As Double = ConstantTable2.ConstantKeyValue(241), maxdy As Double = ConstantTable2.ConstantKeyValue(240)
        Dim mindz As Double = ConstantTable2.ConstantKeyValue(241), maxdz As Double = ConstantTable2.ConstantKeyValue(240)
        For r As Integer = 1 To SP.Parameters.NumRows
            With SP.XYZData(r)
                ' TransformValue writes each coordinate into X, Y or Z and a flag into IX, IY or
                ' IZ. A row is kept only when all three flags are True, and kept rows are packed
                ' from index 1 without gaps. For example, if row 2 is rejected, row 3 becomes
                ' plotPoints(2).
                PlotDrawingHelpers.TransformValue(.X, sx, minx, maxx, X, IX)
                PlotDrawingHelpers.TransformValue(.Y, sy, miny, maxy, Y, IY)
                PlotDrawingHelpers.TransformValue(.Z, sz, minz, maxz, Z, IZ)
                If IY And IX And IZ Then
                    index = index + 1
                    With plotPoints(index)
                        .X = X
                        .Y = Y
                        .Z = Z
                        .Group = SP.XYZData(r).Group
                    End With
                    If X > maxdx Then maxdx = X
                    If X < mindx Then mindx = X
                    If Y > maxdy Then maxdy = Y
                    If Y < mindy Then mindy = Y
                    If Z > maxdz Then maxdz = Z
                    If Z < mindz Then mindz = Z
                End If
            End With
        Next r
        ' If no row was kept, each minimum is the last transformed value, and each maximum is that
        ' value plus ConstantKeyValue(0). The last value comes from the final row, or is the
        ' Double default of 0 when NumRows is 0.
        If index = 0 Then
            mindx = X
            maxdx = X + ConstantTable2.ConstantKeyValue(0)
            mindy = Y
            maxdy = Y + ConstantTable2.ConstantKeyValue(0)
            mindz = Z
            maxdz = Z + ConstantTable2.ConstantKeyValue(0)
        End If
        ' Both axes of each pair receive the same data range.
        S.AxisXBack.Ref.DataMax = maxdx
        S.AxisXBack.Ref.DataMin = mindx
        S.AxisXFront.Ref.DataMax = maxdx
        S.AxisXFront.Ref.DataMin = mindx
        S.AxisYFront.Ref.DataMax = maxdy
        S.AxisYFront.Ref.DataMin = mindy
        S.AxisYBack.Ref.DataMax = maxdy
        S.AxisYBack.Ref.DataMin = mindy
        S.AxisZ.Ref.DataMax = maxdz
        S.AxisZ.Ref.DataMin = mindz
        ReDim Preserve plotPoints(index)
        ' N is the number of kept rows, which can be smaller than NumRows.
        S.PlotData.N = index
        S.PlotData.Xlogscale = S.AxisXBack.Scale
        S.PlotData.Ylogscale = S.AxisYFront.Scale
        S.PlotData.Zlogscale = S.AxisZ.Scale
        ' The Z axis has no partner, so it is passed as both axes of its pair.
        PlotDrawingHelpers.ScaleAxisPair(S.AxisXBack, S.AxisXFront, mindx, maxdx)
        PlotDrawingHelpers.ScaleAxisPair(S.AxisYFront, S.AxisYBack, mindy, maxdy)
        PlotDrawingHelpers.ScaleAxisPair(S.AxisZ, S.AxisZ, mindz, maxdz)
        ' The same labels, titles, comments and legend texts given to ApplyLabelReplacements here
        ' are given to RestoreOriginalText after DrawPlot. Keep the two lists in step when adding
        ' a label.
        ButtonImages.ApplyLabelReplacements(S.AxisXBack.Label, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.AxisXFront.Label, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.AxisYFront.Label, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.AxisYBack.Label, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.AxisZ.Label, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleTop1, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleTop2, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleBottom1, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleBottom2, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleLeft1, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleLeft2, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleRight1, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleRight2, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleDepth1, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Labs.TitleDepth2, SP.Parameters)
        For j As Integer = 1 To S.Labs.NumComments
            ButtonImages.ApplyLabelReplacements(S.Labs.Comments(j), SP.Parameters)
        Next
        ButtonImages.ApplyLabelReplacements(S.Legend.Label, SP.Parameters)
        ButtonImages.ApplyLabelReplacements(S.Legend.Label2, SP.Parameters)
        ButtonImages.RestoreAxisText(S.AxisYFront)
        ButtonImages.RestoreAxisText(S.AxisYBack)
        ButtonImages.RestoreAxisText(S.AxisXBack)
        ButtonImages.RestoreAxisText(S.AxisXFront)
        ButtonImages.RestoreAxisText(S.AxisZ)
        ' mf starts empty and, like Symbol, is shared across all five MeasureAxisLabels calls.
        mf = ""
        ChartHelpers.MeasureAxisLabels(S.AxisYFront, mf, Symbol)
        ChartHelpers.MeasureAxisLabels(S.AxisYBack, mf, Symbol)
        ChartHelpers.MeasureAxisLabels(S.AxisXFront, mf, Symbol)
        ChartHelpers.MeasureAxisLabels(S.AxisXBack, mf, Symbol)
        ChartHelpers.MeasureAxisLabels(S.AxisZ, mf, Symbol)
        LegendRenderer.UpdateLegendVisibility(S.PlotData.NumGroups, S.Legend)
        ' DrawPlot relies on the ranges, scale flags, substituted labels and measured axis text
        ' prepared above, so it must stay after those steps.
        DrawPlot(SP, S, xValues, yValues, surface, MC)
        ButtonImages.RestoreOriginalText(S.AxisXBack.Label)
        ButtonImages.RestoreOriginalText(S.AxisXFront.Label)
        ButtonImages.RestoreOriginalText(S.AxisYFront.Label)
        ButtonImages.RestoreOriginalText(S.AxisYBack.Label)
        ButtonImages.RestoreOriginalText(S.AxisZ.Label)
        ButtonImages.RestoreOriginalText(S.Labs.TitleTop1)
        ButtonImages.RestoreOriginalText(S.Labs.TitleTop2)
        ButtonImages.RestoreOriginalText(S.Labs.TitleBottom1)
        ButtonImages.RestoreOriginalText(S.Labs.TitleBottom2)
        ButtonImages.RestoreOriginalText(S.Labs.TitleLeft1)
        ButtonImages.RestoreOriginalText(S.Labs.TitleLeft2)
        ButtonImages.RestoreOriginalText(S.Labs.TitleRight1)
        ButtonImages.RestoreOriginalText(S.Labs.TitleRight2)
        ButtonImages.RestoreOriginalText(S.Labs.TitleDepth1)
        ButtonImages.RestoreOriginalText(S.Labs.TitleDepth2)
        For j As Integer = 1 To S.Labs.NumComments
            ButtonImages.RestoreOriginalText(S.Labs.Comments(j))
        Next
        ButtonImages.RestoreOriginalText(S.Legend.Label)
        ButtonImages.RestoreOriginalText(S.Legend.Label2)
    End Sub
    ''' <summary>
    ''' Does nothing when NumRows is 0 or less: nRowsD, D, SPL and InString stay unchanged.
    ''' Otherwise it numbers the curve, records its file name and hands its rows to UseDataSets.
    ''' </summary>
    Public Sub WriteRowEntries(ByVal subType As Integer, ByVal curveNum As Integer, ByRef SPL As ChartModel.SpInParmsType, ByRef XYZData() As ChartModel.PlotArrayType, ByRef nRowsD As Integer, ByRef D() As String, ByRef InString As String, ByRef panel As PASS_2025.PanelFrm, Optional ByVal ParameterSet As Integer = 0)
        If SPL.NumRows > 0 Then
            nRowsD = nRowsD + 1
            ' The note number is offset by ParameterSet; with nRowsD at 3 and ParameterSet at 10,
            ' the note shows 13.
            RichTextFormatter.InsertTaggedText(panel.RichTextBox_Notes, StringTable.GetText(2024080) + CStr(nRowsD + ParameterSet))
            ' D grows by one slot per curve that has rows. Index 0 is never filled here, and
            ' D(nRowsD) holds this curve's file name.
            ReDim Preserve D(nRowsD)
            D(nRowsD) = FileAndDialogHelper.GenerateUniqueFileName(StringTable.GetText(2004671) + CStr(curveNum), StringTable.GetText(2025349))
            SPL.MetaFileName = D(nRowsD)
            SPL.PlotSubType = subType
            ' When EditInteractive is nonzero, the dialog's input is loaded from DeepCopy results
            ' of SPL and XYZData, and its GraphicsInitType is set to 2 before the dialog is shown
            ' modally.
            If SPL.EditInteractive <> 0 Then
                With FormRegistry.AppState.ScatterPlot3D.PlotInput
                    .Parameters = CType(WindowHelpers.DeepCopy(SPL), ChartModel.SpInParmsType)
                    .Parameters.GraphicsInitType = 2
                    .InString = InString
                    .XYZData = CType(WindowHelpers.DeepCopy(XYZData), ChartModel.PlotArrayType())
                    FormRegistry.AppState.ScatterPlot3D.ShowDialog()
                    ' Only InString is taken back, and only when the dialog was not cancelled. SPL
                    ' and XYZData are not reassigned from the dialog.
                    If Not FormRegistry.AppState.ScatterPlot3D.Cancelled Then
                        InString = .InString
                    End If
                End With
                ' The dialog is disposed whether or not it was cancelled.
                FormRegistry.AppState.ScatterPlot3D.Dispose()
            End If
            ' UseDataSets runs for every curve with rows, whether or not it was edited, and
            ' receives InString after any accepted edit.
            UseDataSets(SPL, XYZData, InString)
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds SP.XYZData from S.DataLimits: NumGroups times NumSubGroups curves, each with
    ''' NumPointsPerCurve points, stored from index 1.
    ''' </summary>
    Public Sub FillPlotData(ByRef S As ScatterPlot3DType, ByRef SP As ScatterPlot3DInType)
        Dim xst, xen, yst, yen, zst, zen As Double
        Dim g, CBeg As Integer
        Dim rw, pw As Double
        With S.DataLimits
            SP.Parameters.NumGroups = .NumGroups
            SP.Parameters.NumSubGroups = .NumSubGroups
            ' For example, 2 groups, 3 subgroups and 5 points per curve give NumRows of 30.
            SP.Parameters.NumRows = .NumGroups * .NumSubGroups * .NumPointsPerCurve
        End With
        ReDim SP.XYZData(SP.Parameters.NumRows)
        ' When Custom is 1, the ranges come straight from DataLimits. Otherwise each range end
        ' comes from the axis MinHold or MaxHold, with a ConstantKeyValue fallback when that value
        ' is not numeric.
        If S.DataLimits.Custom = 1 Then
            With S.DataLimits
                xst = .XMin
                xen = .XMax
                yst = .YMin
                yen = .YMax
                zst = .ZMin
                zen = .ZMax
            End With
        Else
            xst = If(IsNumeric(S.AxisXFront.Ref.MinHold), CDbl(S.AxisXFront.Ref.MinHold), ConstantTable2.ConstantKeyValue(5))
            xen = If(IsNumeric(S.AxisXFront.Ref.MaxHold), CDbl(S.AxisXFront.Ref.MaxHold), ConstantTable2.ConstantKeyValue(10))
            yst = If(IsNumeric(S.AxisYFront.Ref.MinHold), CDbl(S.AxisYFront.Ref.MinHold), ConstantTable2.ConstantKeyValue(5))
            yen = If(IsNumeric(S.AxisYFront.Ref.MaxHold), CDbl(S.AxisYFront.Ref.MaxHold), ConstantTable2.ConstantKeyValue(0))
            zst = If(IsNumeric(S.AxisZ.Ref.MinHold), CDbl(S.AxisZ.Ref.MinHold), ConstantTable2.ConstantKeyValue(5))
            zen = If(IsNumeric(S.AxisZ.Ref.MaxHold), CDbl(S.AxisZ.Ref.MaxHold), ConstantTable2.ConstantKeyValue(10))
        End If
        ' Group names are rewritten with the same text on every subgroup pass.
        ReDim SP.Parameters.GroupName(S.DataLimits.NumGroups)
        g = 0
        ' Rows are written subgroup by subgroup, then group by group, then point by point. g
        ' counts rows across all curves, and CBeg marks the first row of the current curve.
        For SubGrp As Integer = 1 To S.DataLimits.NumSubGroups
            For Ng As Integer = 1 To S.DataLimits.NumGroups
                SP.Parameters.GroupName(Ng) = StringTable.GetText(2018706) + Ng.ToString
                ' pw depends only on SubGrp and is the exponent applied to rw in the Y formula.
                pw = ConstantTable2.ConstantKeyValue(0) / (SubGrp + 1)
                For C As Integer = 1 To S.DataLimits.NumPointsPerCurve
                    g = g + 1
                    If C = 1 Then CBeg = g
                    With SP.XYZData(g)
                        .Group = Ng
                        .iX = C
                        .iZ = SubGrp
                        If S.DataLimits.NumPointsPerCurve = 1 Then
                            ' A lone point sits at xst plus the range divided by
                            ' ConstantKeyValue(8).
                            .X = xst + (xen - xst) / ConstantTable2.ConstantKeyValue(8)
                            rw = (.X - xst) / (xen - xst)
                        Else
                            ' Points are spaced evenly from xst to xen. With xst 0, xen 10 and 5
                            ' points, X is 0, 2.5, 5, 7.5 and 10, and rw runs 0, 0.25, 0.5, 0.75,
                            ' 1. If xen equals xst, rw is 0/0, which yields NaN rather than an
                            ' error.
                            .X = xst + (C - 1) * (xen - xst) / (S.DataLimits.NumPointsPerCurve - 1)
                            rw = (.X - xst) / (xen - xst)
                        End If
                        ' Each group starts at yst plus yen times (Ng - 1) / NumGroups; with yst
                        ' 0, yen 10 and 2 groups, group 2 starts at 5. The second term adds the
                        ' rw^pw curve, divided by NumGroups and by NumSubGroups - SubGrp + 1.
                        .Y = yst + yen * (Ng - 1) / S.DataLimits.NumGroups + ConstantTable2.ConstantKeyValue(0) / (S.DataLimits.NumSubGroups - SubGrp + 1) * (yst + (yen - yst) * rw ^ pw) / S.DataLimits.NumGroups
                        ' Subgroups are spaced evenly in Z. With zst 0, zen 10 and 3 subgroups
                        ' they sit at 0, 5 and 10, and a single subgroup uses zst.
                        .Z = If(S.DataLimits.NumSubGroups = 1, zst, zst + (SubGrp - 1) * (zen - zst) / (S.DataLimits.NumSubGroups - 1))
                    End With
                Next
                ' The curve's X, Y and Z values are copied into 1-based arrays, and each array
                ' goes through DblSort separately. Any reordering therefore applies per
                ' coordinate, not per point, when the values are written back by position.
                Dim dx() As Double = New Double(S.DataLimits.NumPointsPerCurve) {}
                Dim dy() As Double = New Double(S.DataLimits.NumPointsPerCurve) {}
                Dim dz() As Double = New Double(S.DataLimits.NumPointsPerCurve) {}
                For Cb As Integer = 1 To S.DataLimits.NumPointsPerCurve
                    With SP.XYZData(Cb + CBeg - 1)
                        dx(Cb) = .X
                        dy(Cb) = .Y
                        dz(Cb) = .Z
                    End With
                Next
                GradientSorter.DblSort(S.DataLimits.NumPointsPerCurve, dx)
                GradientSorter.DblSort(S.DataLimits.NumPointsPerCurve, dy)
                GradientSorter.DblSort(S.DataLimits.NumPointsPerCurve, dz)
                For mx As Integer = 1 To S.DataLimits.NumPointsPerCurve
                    With SP.XYZData(mx + CBeg - 1)
                        .X = dx(mx)
                        .Y = dy(mx)
                        .Z = dz(mx)
                    End With
                Next
            Next
        Next
    End Sub
End Module
