' Holds a Mu0 vector and a single Mu0Value with input and variable settings, and implements
' ICloneable so that a copy owns separate Mu0 storage.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeMu0iType
        Implements System.ICloneable
        Dim InType As Integer


        Dim VarIn As Integer
        Dim VarName As String
        Dim G As Integer
        Dim Mu0Value As Double
        Dim Mu0() As Double

        ''' <summary>
        ''' Copies each field; Mu0 is duplicated with Array.Clone, or set to a one-element zero
        ''' array when the source has none, so a cloned Mu0 is never Nothing. Callers cast the
        ''' Object result back with CType.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GeeMu0iType
            temp.InType = Me.InType


            temp.VarIn = Me.VarIn
            temp.G = Me.G
            temp.Mu0Value = Me.Mu0Value
            temp.VarName = Me.VarName
            temp.Mu0 = New Double(0) {}
            If Me.Mu0 IsNot Nothing Then
                temp.Mu0 = (CType(Me.Mu0.Clone, Double()))
            End If
            Return temp
        End Function

    End Structure
End Module
