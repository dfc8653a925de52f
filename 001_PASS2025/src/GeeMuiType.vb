' Holds a MuVector together with the Constant, Factor and NSquared scalars and input settings, and
' implements ICloneable so that a copy has its own MuVector.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeMuiType
        Implements System.ICloneable
        Dim InType As Integer


        Dim VarIn As Integer
        Dim VarName As String
        Dim G As Integer
        Dim Constant As Double
        Dim Factor As Double
        Dim NSquared As Double
        Dim MuVector() As Double

        ''' <summary>
        ''' Copies every field; MuVector is duplicated with Array.Clone, or becomes a one-element
        ''' zero array when the source's is Nothing, so the copy never shares or lacks the vector.
        ''' The Object result must be cast back with CType.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GeeMuiType
            temp.InType = Me.InType

            temp.VarIn = Me.VarIn
            temp.G = Me.G
            temp.MuVector = New Double(0) {}
            If Me.MuVector IsNot Nothing Then
                temp.MuVector = (CType(Me.MuVector.Clone, Double()))
            End If
            temp.NSquared = Me.NSquared
            temp.Constant = Me.Constant
            temp.VarName = Me.VarName
            temp.Factor = Me.Factor
            Return temp
        End Function

    End Structure
End Module
