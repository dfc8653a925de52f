' Defines a serializable value type holding two integer fields and X and Y locations stored as
' strings, copied field by field through ICloneable.
Partial Module ChartRenderer

    <Serializable()> _
    Public Structure SymbolRefStructure2 : Implements ICloneable
        Dim Active As Integer
        Dim Valid As Integer
        Dim LocationX As String
        Dim LocationY As String

        Friend Function Clone() As Object Implements System.ICloneable.Clone
            ' All four fields are copied into a new instance and returned boxed as Object, so
            ' callers must cast the result back.
            Dim Temp As New SymbolRefStructure2
            Temp.Active = Active
            Temp.Valid = Valid
            Temp.LocationY = LocationY
            Temp.LocationX = LocationX
            Return Temp
        End Function

    End Structure

End Module
