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

    ''' <summary>
    ''' The legend header in the order SerializeLegend writes it, the nested records empty (their
    ''' readers' defaults), then empty entries for one label of each section. Fields are joined by
    ''' the first character of the writer's separator, the character parse splits on.
    ''' </summary>
    Private Shared Function LegendRecord(ByVal entryOrder() As String, ByVal height As String, ByVal width As String) As String
        Dim fields As New List(Of String)
        fields.AddRange({"", "", "", ""})                      ' Version, Active, ActiveOnlyIfMultiGroups, EntryDirection
        fields.AddRange(entryOrder)                            ' EntryOrder 0 to 3
        fields.AddRange({"", "", "", height, ""})              ' Fill, Frame, FrameAddEnds, Height, Inside
        fields.AddRange({"", ""})                              ' Label, Label2
        fields.AddRange(Enumerable.Repeat("", 11))             ' the margins
        fields.AddRange(Enumerable.Repeat("", 12))             ' NumGroups to Transparency
        fields.Add(width)                                      ' Width
        fields.AddRange(Enumerable.Repeat("", 6))              ' GLabColorSource to VertSpacingType
        fields.AddRange(Enumerable.Repeat("", 13 + 3 + 17 + 3 + 14 + 4 + 11))
        Dim sep As String = StringTable.GetString(2607196).Substring(0, 1)
        Return String.Join(sep, fields)
    End Function

    ''' <summary>A saved legend record loads: its fourth entry order and the fields after it.</summary>
    <Fact>
    Public Sub SavedLegendRecordLoads()
        ProgramUnderTest.StartBehindTheGate()
        Dim legend As ChartModel.LegendType
        ReadLegendUpToTheLabels(LegendRecord({"", "", "", "8"}, "88", "888"), legend)
        Assert.Equal(8, legend.EntryOrder(CH(12)))
        Assert.Equal(88, legend.Height)
    End Sub

    ''' <summary>
    ''' The record is split on the separator SerializeLegend joins it with, so each value keeps
    ''' its digits and lands in its own field.
    ''' </summary>
    <Fact>
    Public Sub SavedLegendRecordIsSplitOnTheWritersSeparator()
        ProgramUnderTest.StartBehindTheGate()
        Dim legend As ChartModel.LegendType
        ReadLegendUpToTheLabels(LegendRecord({"", "", "", "3"}, "345", "450"), legend)
        Assert.Equal(3, legend.EntryOrder(CH(12)))
        Assert.Equal(345, legend.Height)
    End Sub

    ''' <summary>
    ''' A number format saved by SaveFormat (the field RefStructure writes for an axis) loads back
    ''' with its options: percent, three fixed decimals, a lower-case e, a currency symbol.
    ''' </summary>
    <Fact>
    Public Sub SavedNumberFormatLoadsItsOptions()
        ProgramUnderTest.StartBehindTheGate()
        Dim saved As String = GlobalState.FormatFieldSeparator
        Try
            GlobalState.FormatFieldSeparator = "|"
            Dim format As ChartRenderer.NumberFormatStructure
            format.SetDefaults(4)
            format.DecimalsAuto = False
            format.NumDecimals = 3
            format.LowerCaseE = True
            format.CurrencySymbol = "kr"
            format.ConstructNumberFormatString()
            Dim loaded As ChartRenderer.NumberFormatStructure
            loaded.LoadFormat(format.SaveFormat())
            Assert.Equal(4, loaded.NumFormatCategory)
            Assert.False(loaded.DecimalsAuto)
            Assert.Equal(3, loaded.NumDecimals)
            Assert.True(loaded.LowerCaseE)
            Assert.Equal("kr", loaded.CurrencySymbol)
            Assert.Equal("0.000%", loaded.OutNumberFormatString)
        Finally
            GlobalState.FormatFieldSeparator = saved
        End Try
    End Sub

End Class
