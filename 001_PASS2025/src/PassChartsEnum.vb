Option Strict Off
Option Explicit On

''' <summary>
''' The chart library the output uses (GlobalState.TheChartvar). With Nevron, OutputFrm converts
''' the chart pictures from EMF to PNG before they go into the document. GlobalState.TheChartvar
''' starts at 0, which is not Nevron.
''' </summary>
Friend Enum PassChartsEnum As Integer
    Nevron = 1
End Enum
