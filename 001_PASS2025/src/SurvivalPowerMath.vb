''' <summary>
''' Declares an empty module with no members; it defines no procedures, fields or shared state.
''' </summary>
Module SurvivalPowerMath

End Module
