Imports PASS_2025

''' <summary>
''' The legend record reader ChartSerializer.ReadLegend, as the plot settings readers
''' (ParseReferenceLines, ScatterPlot3DType.ParseFields and InitializeDefaults) hand it their
''' legend field.
''' </summary>
Public Class PlotSettingsMendsTests

    Private Shared Function CH(ByVal index As Integer) As Integer
        Return ConstantTable2.ConstantHashValue(index)
    End Function

    ''' <summary>
    ''' Reads a legend record into legend. A legend label read with defaults (ReadTextLine) takes
    ''' its font from a hidden text, a placeholder in this build that LoadFont cannot read; the
    ''' read stops there, after the header fields up to Inside.
    ''' </summary>
    Private Shared Sub ReadLegendUpToTheLabels(ByVal record As String, ByRef legend As ChartModel.LegendType)
        Try
            ChartSerializer.ReadLegend(record, legend)
        Catch ex As IndexOutOfRangeException When ex.TargetSite IsNot Nothing AndAlso ex.TargetSite.Name = "LoadFont"
        End Try
    End Sub

    ''' <summary>
    ''' A legend with no saved record (the empty text InitializeDefaults hands over for a 3D plot
    ''' without saved settings) takes the defaults: its four sections in their own order, the
    ''' last at the index SerializeLegend writes it from.
    ''' </summary>
    <Fact>
    Public Sub LegendWithoutSavedRecordGetsTheDefaults()
        ProgramUnderTest.StartBehindTheGate()
        Dim legend As ChartModel.LegendType
        ReadLegendUpToTheLabels("", legend)
        For i As Integer = 0 To CH(12)
            Assert.Equal(i, legend.EntryOrder(i))
        Next
    End Sub

End Class
