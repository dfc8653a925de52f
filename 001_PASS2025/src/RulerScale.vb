''' <summary>
''' Ruler scale of the report layout (GlobalState.ReportRuler): arai multiplies the ruler offsets.
''' </summary>
Friend Structure RulerScale
    Public arai As Double
End Structure
