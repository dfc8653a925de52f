Imports PASS_2025

''' <summary>
''' The plot chain as the procedure modules call it, behind the licence gate. The
''' group-sequential boundary plot: its points as GroupSeqReportWriters.BuildBoundaryPlots hands
''' them to BoundaryCalculator.PrepareGraphSettings, the picture file, then the section writer
''' ArgumentPacker.InsertSectionPlots puts it into the report (OutputFrm.WriteNewEMFImage).
''' </summary>
Public Class PlotChainTests

    Private Shared Sub StartBehindTheGate()
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        GlobalState.Settings.SuppressShow = True
    End Sub

    <Fact>
    Public Sub GroupSequentialBoundaryPlotReachesTheReport()
        StartBehindTheGate()
        Dim tc As TXTextControl.TextControl = GlobalState.DocumentView.textControl1
        Dim before As Integer = tc.Images.Count
        ' O'Brien-Fleming efficacy bounds of three equally spaced looks, one point a look.
        Dim bounds() As Double = {0, 3.471, 2.454, 2.004}
        Dim data(2) As ChartModel.PlotArrayType
        For s As Integer = 1 To 3
            data(s - 1).XValue = s : data(s - 1).YValue = bounds(s) : data(s - 1).Group = 1 : data(s - 1).Row = s
        Next
        Dim parms As New ChartModel.SpInParmsType
        parms.PlotSubType = 1
        parms.NumRows = 3
        parms.MetaFileName = IO.Path.Combine(IO.Path.GetTempPath(), "gsplot1.png")
        FileAndDialogHelper.DeleteFileIfExists(parms.MetaFileName)

        BoundaryCalculator.PrepareGraphSettings(parms, data, "")
        Dim fileNames() As String = {Nothing, parms.MetaFileName}
        Dim header As New PassStructures.HeType
        Dim plotCount As Integer
        Dim names() As String = Nothing
        Dim rulers(2) As PassStructures.RulerType
        Dim sections() As PassStructures.SectionListType = Nothing
        ArgumentPacker.InsertSectionPlots(1, "", 2, ConstantTable2.ConstantHashValue(1358), 1, fileNames, plotCount, names, rulers, sections, header)

        Assert.Equal(1, plotCount)
        Assert.Equal(before + 1, tc.Images.Count)
        Assert.Equal(parms.MetaFileName, tc.Images.Last().FileName)
    End Sub

    ''' <summary>
    ''' The group-sequential plot window draws the plot it was opened with, and a line format and a
    ''' tick-mark format handed back by the format dialogs (the form fields PlotStyleSetters sets,
    ''' then GhostReset for the chosen element) redraw it in the new colour.
    ''' </summary>
    <Fact>
    Public Sub GSPlotWindowRedrawsWithTheFormatDialogsSettings()
        StartBehindTheGate()
        Dim form As GSPlotFrm = FormRegistry.AppState.GSPlotForm
        Dim data(2) As ChartModel.PlotArrayType
        Dim bounds() As Double = {3.471, 2.454, 2.004}
        For s As Integer = 0 To 2
            data(s).XValue = s + 1 : data(s).YValue = bounds(s) : data(s).Group = 1 : data(s).Row = s + 1
        Next
        form._plotInput.XYData = data
        form._plotInput.SplineParameters.PlotSubType = 1
        form._plotInput.InString = ""
        Try
            form.Show()
            Dim first As Image = WaitForPicture(form, Nothing)
            Assert.Equal(0, CountPixels(first, Color.Magenta))

            ' Line format of the efficacy boundary (element 1 + 48): magenta, 4 pixels.
            ButtonImages.SetLineGroups(0, 0, 0, 0, 0, 4, Color.Magenta, form.LineGroups)
            form.ResetMode = 0
            form.SelectedElement = ConstantTable2.ConstantHashValue(1) + 48
            form.GhostReset()
            Dim second As Image = WaitForPicture(form, first)
            Assert.True(CountPixels(second, Color.Magenta) > 100)

            ' Major ticks of the left axis (element 84 + 0): 12 pixels across the axis, red.
            Dim tick As New ChartModel.TickmarkStructure
            tick.Active = 1 : tick.Length = 12 : tick.Width = 2 : tick.Position = 2
            ButtonImages.FillFillDefaults(tick.TickFill, Color.Red)
            form.TickmarkStyle = tick
            form.SelectedElement = ConstantTable2.ConstantHashValue(84)
            form.GhostReset()
            Dim third As Image = WaitForPicture(form, second)
            Assert.Equal(0, CountPixels(second, Color.Red))
            ' The ticks now reach 6 pixels into the plot area (its left edge is at x = 60), where
            ' the plain ticks (outside only) draw nothing.
            Assert.True(CountPixels(third, Color.Red, 61, 66) > 0)
        Finally
            form.Close()
        End Try
    End Sub

    ''' <summary>The histogram window draws its picture when it opens (its example data here).</summary>
    <Fact>
    Public Sub HistogramWindowDrawsItsPicture()
        StartBehindTheGate()
        Dim form As New HistogramFrm
        form.ScatterPlot.SPL.GraphicsInitType = 1
        Try
            form.Show()
            Dim until As Date = Date.Now.AddSeconds(10)
            While form.HistogramPictureBox68.Image Is Nothing AndAlso Date.Now < until
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Assert.NotNull(form.HistogramPictureBox68.Image)
        Finally
            form.Close()
        End Try
    End Sub

    Private Shared Function WaitForPicture(ByVal form As GSPlotFrm, ByVal previous As Image) As Image
        Dim until As Date = Date.Now.AddSeconds(10)
        While (form.PlotPictureBox.Image Is Nothing OrElse form.PlotPictureBox.Image Is previous) AndAlso Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.NotNull(form.PlotPictureBox.Image)
        Assert.NotSame(previous, form.PlotPictureBox.Image)
        Return form.PlotPictureBox.Image
    End Function

    Private Shared Function CountPixels(ByVal picture As Image, ByVal colour As Color, Optional ByVal fromX As Integer = 0, Optional ByVal toX As Integer = Integer.MaxValue) As Integer
        Dim count As Integer
        Using bmp As New Bitmap(picture)
            For y As Integer = 0 To bmp.Height - 1
                For x As Integer = fromX To Math.Min(toX, bmp.Width - 1)
                    If bmp.GetPixel(x, y).ToArgb = colour.ToArgb Then count += 1
                Next
            Next
        End Using
        Return count
    End Function

    ''' <summary>
    ''' An axis whose explicit major positions all lie outside the user's plot limits falls back
    ''' to two references at the limits; both must get labels (ChartRenderer.AxisReferencesTickmarks.vb).
    ''' </summary>
    <Fact>
    Public Sub FallbackAxisReferencesAtThePlotLimitsGetLabels()
        Dim axis As New ChartModel.AxisParmsType
        With axis.Ref
            .MinPlot = 1 : .MaxPlot = 5
            .NMajor = 2 : .XMajor = New Double() {0, 10, 20}
        End With
        ChartRenderer.ApplyReferenceValues(0, axis)
        Assert.Equal(2, axis.Ref.MajorCount)
        Assert.Equal(New Double() {1, 5}, New Double() {axis.Ref.RefValue(1), axis.Ref.RefValue(2)})
        Assert.False(String.IsNullOrEmpty(axis.Ref.RefLab(1)))
        Assert.False(String.IsNullOrEmpty(axis.Ref.RefLab(2)))
    End Sub

    ''' <summary>
    ''' A 3D scatter plot as the plot window and the report build it (ScatterPlot3DConverter.BuildPlot):
    ''' the axis data ranges are the smallest and largest accepted values, each range gets
    ''' rounded bounds around it, and the chart holds each group's points. The settings are made by
    ''' the program's own setters, as in ChartStylerTests.
    ''' </summary>
    <Fact>
    Public Sub ScatterPlot3DBuildsItsAxesAndPoints()
        ProgramUnderTest.StartBehindTheGate()
        Using control As New Nevron.Chart.WinForm.NChartControl()
            control.Size = New Size(400, 300)
            Dim plotIn As ScatterPlot3DConverter.ScatterPlot3DInType
            plotIn.Parameters.NumRows = 3
            plotIn.Parameters.NumGroups = 2
            ReDim plotIn.Parameters.GroupName(2)
            ReDim plotIn.XYZData(3)
            Dim rows As Double(,) = {{0, 0, 0, 0}, {1, 2, 3, 1}, {4, 5, 6, 1}, {7, 8, 9, 2}}
            For r As Integer = 1 To 3
                plotIn.XYZData(r).X = rows(r, 0) : plotIn.XYZData(r).Y = rows(r, 1) : plotIn.XYZData(r).Z = rows(r, 2) : plotIn.XYZData(r).Group = CInt(rows(r, 3))
            Next
            Dim plot As ScatterPlot3DConverter.ScatterPlot3DType
            ReDim plot.Wall(ConstantTable2.ConstantHashValue(8) - 1)
            For i As Integer = 0 To plot.Wall.GetUpperBound(0)
                plot.Wall(i).ApplyWallDefaults(PASS_2025.Enums._YesNo.Yes, Color.White)
            Next
            ReDim plot.Symbols.Group(2)
            plot.Layout3D.ApplyLayoutDefaults(True)
            plot.MFName = ""
            plot.AxisXBack.Label.Text = "" : plot.AxisXFront.Label.Text = "" : plot.AxisYFront.Label.Text = "" : plot.AxisYBack.Label.Text = "" : plot.AxisZ.Label.Text = ""
            With plot.Labs
                .TitleTop1.Text = "" : .TitleTop2.Text = "" : .TitleBottom1.Text = "" : .TitleBottom2.Text = "" : .TitleLeft1.Text = "" : .TitleLeft2.Text = ""
                .TitleRight1.Text = "" : .TitleRight2.Text = "" : .TitleDepth1.Text = "" : .TitleDepth2.Text = ""
            End With
            plot.Legend.Label.Text = "" : plot.Legend.Label2.Text = ""

            ScatterPlot3DConverter.BuildPlot(plotIn, plot, control)

            Assert.Equal(3, plot.PlotData.N)
            Assert.Equal({1.0, 7.0}, {plot.AxisXBack.Ref.DataMin, plot.AxisXBack.Ref.DataMax})
            Assert.Equal({2.0, 8.0}, {plot.AxisYFront.Ref.DataMin, plot.AxisYFront.Ref.DataMax})
            Assert.Equal({3.0, 9.0}, {plot.AxisZ.Ref.DataMin, plot.AxisZ.Ref.DataMax})
            Assert.True(plot.AxisZ.Ref.DataMinNice <= 3 AndAlso plot.AxisZ.Ref.DataMaxNice >= 9)
            Dim chart As Nevron.Chart.NChart = control.Charts(0)
            Assert.Equal(New Double() {1, 4}, CType(chart.Series(0), Nevron.Chart.NPointSeries).XValues.ToArray())
            Assert.Equal(New Double() {9}, CType(chart.Series(1), Nevron.Chart.NPointSeries).ZValues.ToArray())
        End Using
    End Sub

End Class
