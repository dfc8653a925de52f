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

    ''' <summary>
    ''' The fill button's gallery shows the fills 1 to MaxIndex, then the label fills at items
    ''' MaxIndex + 1 on (PaintSplitButtonIcons); the tick mark dialog passes the picked item number
    ''' (SelectedIndex + 1). Picking the third label fill takes Labels2(3).
    ''' </summary>
    <Fact>
    Public Sub ApplyFillPresetTakesTheLabelFillOfThePickedGalleryItem()
        ProgramUnderTest.StartBehindTheGate()
        Dim saved As ChartRenderer.FillLayout = GlobalState.ShapeResources
        Try
            With GlobalState.ShapeResources
                .MaxIndex = CH(89)
                .MaxCount2 = CH(98) - CH(89)
                ReDim .Fills(.MaxIndex)
                ReDim .Labels2(.MaxCount2)
                For i As Integer = 1 To .MaxIndex
                    .Fills(i).SetColor(Color.FromArgb(255, 0, 0, i))
                Next
                For i As Integer = 1 To .MaxCount2
                    .Labels2(i).SetColor(Color.FromArgb(255, 10 * i, 0, 0))
                Next
            End With
            Using button As New GALVITRO.SplitButton()
                button.Size = New Size(80, 40)
                For Each item As Integer In {CH(93), CH(93) + 2, CH(98) - 1, CH(98)}
                    Dim fill As ChartModel.FillStructure
                    ChartRenderer.ApplyFillPreset(1, item, button, fill)
                    Dim expected As Color = GlobalState.ShapeResources.Labels2(item - GlobalState.ShapeResources.MaxIndex).SolidColor
                    Assert.Equal(expected.ToArgb(), fill.SolidColor.ToArgb())
                Next
                ' The fills below the label fills keep their own numbers.
                Dim plain As ChartModel.FillStructure
                ChartRenderer.ApplyFillPreset(1, 5, button, plain)
                Assert.Equal(GlobalState.ShapeResources.Fills(5).SolidColor.ToArgb(), plain.SolidColor.ToArgb())
            End Using
        Finally
            GlobalState.ShapeResources = saved
        End Try
    End Sub

    ''' <summary>
    ''' A text line entered as ordinary words comes back as those words.
    ''' </summary>
    <Theory>
    <InlineData("Treatment group")>
    <InlineData("12 mg")>
    Public Sub SetFormTextFromInputKeepsTheEnteredText(ByVal entered As String)
        ProgramUnderTest.StartBehindTheGate()
        Using window As New Form()
            Dim result As String = Nothing
            ChartRenderer.SetFormTextFromInput(window, 10, 20, 210, 120, result, entered)
            Assert.Equal(entered, result)
            Assert.Equal(New Rectangle(10, 20, 200, 100), window.Bounds)
        End Using
    End Sub

End Class
