' Holds R and Pat vectors with input and variable settings and G, and implements ICloneable so
' that the copy owns both arrays.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeRiType
        Implements System.ICloneable
        Dim InType As Integer


        Dim VarIn As Integer
        Dim VarName As String
        Dim G As Integer
        Dim R() As Double

        Dim Pat() As Double
        ''' <summary>
        ''' Copies every field; R and Pat are each duplicated with Array.Clone, and either one
        ''' missing in the source becomes a one-element zero array in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GeeRiType
            temp.InType = Me.InType


            temp.G = Me.G
            temp.R = New Double(0) {}
            If Me.R IsNot Nothing Then
                temp.R = (CType(Me.R.Clone, Double()))
            End If

            temp.VarName = Me.VarName
            temp.Pat = New Double(0) {}
            If Me.Pat IsNot Nothing Then
                temp.Pat = (CType(Me.Pat.Clone, Double()))
            End If

            temp.VarIn = Me.VarIn
            Return temp
        End Function

    End Structure
End Module
