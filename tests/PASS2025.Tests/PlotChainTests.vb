Imports PASS_2025

''' <summary>
''' Issue 41: the plot chain as the procedure modules call it, behind the licence gate. The
''' group-sequential boundary plot: its points as GroupSeqReportWriters.BuildBoundaryPlots hands
''' them to BoundaryCalculator.PrepareGraphSettings, the picture file, then the section writer
''' ArgumentPacker.amly puts it into the report (OutputFrm.WriteNewEMFImage).
''' </summary>
Public Class PlotChainTests

    Private Shared Sub StartBehindTheGate()
        ProgramStart.Initialize()
        LicenseGate.CheckLicense()
        ExpiryStatus.FormatExpiryMessage(GlobalState.ajvy)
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
        ArgumentPacker.amly(1, "", 2, ConstantTable2.ConstantHashValue(1358), 1, fileNames, plotCount, names, rulers, sections, header)

        Assert.Equal(1, plotCount)
        Assert.Equal(before + 1, tc.Images.Count)
        Assert.Equal(parms.MetaFileName, tc.Images.Last().FileName)
    End Sub

End Class
