''' <summary>
''' Ruler scale of the report layout (GlobalState.ReportRuler): OffsetScale multiplies the ruler offsets.
''' </summary>
Friend Structure RulerScale
    Public OffsetScale As Double
End Structure
