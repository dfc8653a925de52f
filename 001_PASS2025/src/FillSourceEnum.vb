Option Strict Off
Option Explicit On

''' <summary>
''' Where the fill of the tick marks comes from (TickmarkStructure.FillSource).
''' Def is the default source: the tick marks take fill and transparency from the line group
''' selected in the axis fill (ChartRenderer.AxisReferencesTickmarks.vb); any other value uses the tick mark's own fill.
''' 3 is the value TickmarkStructure uses when no source is given (SetAllValues without a source,
''' and LoadFromString for incomplete text).
''' </summary>
Friend Enum FillSourceEnum As Integer
    Def = 3
End Enum
