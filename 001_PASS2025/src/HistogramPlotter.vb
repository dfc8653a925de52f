Option Strict Off
Option Explicit On

''' <summary>
''' The histogram window's plot model and the routines that build, read and draw it.
''' </summary>
Partial Friend Module HistogramPlotter

    ''' <summary>
    ''' The settings of one histogram. HistogramFrm keeps one and passes it, with its
    ''' ScatterPlotInType, to the background worker as {Histogram, ScatterPlot}; a Structure is copied
    ''' there, so the worker never changes the form's copy.
    ''' Order maps each position of the group list to a group label and holds NumOrder + 1 entries
    ''' (0 to NumOrder). BorderOrderHort maps each position of the border-plot list to a border plot.
    ''' </summary>
    <Serializable()> Public Structure HistogramType
        ''' <summary>The titles and the comment lines (Comments(1) to Comments(NumComments)).</summary>
        Public Labs As ChartModel.TitlesStructure
        ''' <summary>The symbol of each group; Group(i) styles the split button of group i.</summary>
        Public Symbols As ChartModel.SymbolGroupsStructure
        ''' <summary>The last index of Order.</summary>
        Public NumOrder As Integer
        Public Order() As Integer
        ''' <summary>The legend; EntryOrder gives the order of its entries.</summary>
        Public Legend As ChartModel.LegendType
        Public BorderOrderHort() As Integer
        ''' <summary>The data range and group counts the plot data is filled from.</summary>
        Public DataLimits As ChartModel.DataLimitsType
    End Structure

End Module
