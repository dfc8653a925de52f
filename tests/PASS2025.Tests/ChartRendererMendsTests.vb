Imports PASS_2025

''' <summary>
''' ChartRenderer's symbol table, legend symbol count, fill presets and text-line input, called as
''' their callers call them.
''' </summary>
Public Class ChartRendererMendsTests

    Private Shared Function CH(ByVal index As Integer) As Integer
        Return ConstantTable2.ConstantHashValue(index)
    End Function

    ''' <summary>
    ''' RenderSymbols builds the 77 default symbols, each filled with the palette colour at its
    ''' index; every symbol's border line must be drawn, so no line colour may be fully transparent.
    ''' </summary>
    <Fact>
    Public Sub RenderSymbolsGivesEverySymbolAnOpaqueLineColour()
        ProgramUnderTest.StartBehindTheGate()
        Dim saved As ChartRenderer.ColorList = GlobalState.ColorPalette
        Try
            GlobalState.ColorPalette.ColorCount = 76
            ReDim GlobalState.ColorPalette.Colors(76)
            For i As Integer = 0 To 76
                GlobalState.ColorPalette.Colors(i) = Color.FromArgb(255, i, 255 - i, 128)
            Next
            Dim list As ChartRenderer.SymbolList
            list.RenderSymbols()

            Assert.Equal(76, list.Symbols.GetUpperBound(0))
            For j As Integer = 0 To 76
                Assert.Equal(GlobalState.ColorPalette.Colors(j).ToArgb(), list.Symbols(j).Fill.SolidColor.ToArgb())
                Assert.True(list.Symbols(j).BorderColor.A = 255, "symbol " & j & " has a transparent line colour")
            Next
        Finally
            GlobalState.ColorPalette = saved
        End Try
    End Sub

    ''' <summary>
    ''' Two series labels are shown; the first symbol reference is active at a numeric location, the
    ''' second at a location that is no number. The caller's count grows by the one visible entry.
    ''' </summary>
    <Fact>
    Public Sub CountVisibleSymbolsAddsTheVisibleEntriesToTheCallersCount()
        ProgramUnderTest.StartBehindTheGate()
        Dim legend As ChartModel.LegendType
        legend.NumSLab = 2
        ReDim legend.SeriesLabels(2)
        legend.SeriesLabels(1).Show = 1
        legend.SeriesLabels(2).Show = 1
        Dim symbols As ChartModel.SymbolGroupsStructure
        ReDim symbols.Ref(2)
        symbols.Ref(1).Active = 1
        symbols.Ref(1).LocationX = "1.5"
        symbols.Ref(1).LocationY = "2"
        symbols.Ref(2).Active = 1
        symbols.Ref(2).LocationX = "left"
        symbols.Ref(2).LocationY = "2"

        Dim count As Integer = 3
        ChartRenderer.CountVisibleSymbols(count, legend, symbols)

        Assert.Equal(4, count)
        Assert.Equal(1, symbols.Ref(1).Valid)
        Assert.Equal(0, symbols.Ref(2).Valid)
    End Sub

End Class
