' Holds a Coef vector with its input type, variable settings and G, and implements ICloneable so
' that a copy gets its own Coef array.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeContrastType
        Implements System.ICloneable
        Dim InType As Integer


        Dim VarIn As Integer
        Dim VarName As String
        Dim G As Integer
        Dim Coef() As Double
        ''' <summary>
        ''' Copies every field; Coef is duplicated with Array.Clone, and a source Coef of Nothing
        ''' yields a one-element zero array, so the copy's Coef is never Nothing.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone

            Dim temp As New GeeContrastType
            temp.InType = Me.InType
            temp.G = Me.G
            temp.VarIn = Me.VarIn
            temp.Coef = New Double(0) {}
            If Me.Coef IsNot Nothing Then
                temp.Coef = (CType(Me.Coef.Clone, Double()))
            End If

            temp.VarName = Me.VarName
            Return temp
        End Function

    End Structure
End Module
