Partial Module BoundaryCalculator

    Partial Structure GSPlotType

        ''' <summary>
        ''' The plot window's refresh: the plot takes the subtype again and the group-sequential
        ''' parameters are set from it, as when a short settings line is read.
        ''' </summary>
        Friend Sub qqv(ByVal subType As Integer, ByRef GSPT As ChartRenderer.SPL_GSType)
            PlotSubType = subType
            GSPlotSubString_R(subType, GSPT)
        End Sub

    End Structure

End Module
