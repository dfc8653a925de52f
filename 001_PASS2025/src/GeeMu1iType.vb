' Holds a Mu1 vector and a single Mu1Value with input and variable settings, and implements
' ICloneable so that a copy owns separate Mu1 storage.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeMu1iType
        Implements System.ICloneable
        Dim InType As Integer


        Dim VarIn As Integer
        Dim VarName As String
        Dim G As Integer
        Dim Mu1Value As Double
        Dim Mu1() As Double

        ''' <summary>
        ''' Copies each field; Mu1 is duplicated with Array.Clone, or set to a one-element zero
        ''' array when the source has none, so a cloned Mu1 is never Nothing. Callers cast the
        ''' Object result back with CType.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GeeMu1iType
            temp.InType = Me.InType


            temp.G = Me.G
            temp.Mu1Value = Me.Mu1Value
            temp.Mu1 = New Double(0) {}
            If Me.Mu1 IsNot Nothing Then
                temp.Mu1 = (CType(Me.Mu1.Clone, Double()))
            End If
            temp.VarIn = Me.VarIn
            temp.VarName = Me.VarName
            Return temp
        End Function

    End Structure
End Module
