Option Strict Off
Option Explicit On

''' <summary>
''' How a 3-D chart is projected (ChartStyler.Layout3DStructure.DisplayType). Resetting the layout
''' sets DisplayType to 0, the orthographic projection; only orthographic layouts hit-test the
''' element under the pointer (SurfacePlot3DFrm).
''' </summary>
Friend Enum ChartLayout3DDisplayType As Integer
    ChartLayoutDT_Orthographic = 0
End Enum
