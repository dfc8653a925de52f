' Holds an NVector and a Mult vector with an NBase value and input settings, and implements
' ICloneable so that a copy owns both arrays.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeNiType
        Implements System.ICloneable
        Dim InType As Integer


        Dim VarIn As Integer
        Dim VarName As String
        Dim G As Integer
        Dim NBase As Double
        Dim NVector() As Double


        Dim Mult() As Double
        ''' <summary>
        ''' Copies every field and duplicates both arrays with Array.Clone, but treats them
        ''' differently when absent: a missing NVector becomes a one-element zero array, while a
        ''' missing Mult stays Nothing in the copy.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GeeNiType
            temp.InType = Me.InType


            temp.NVector = New Double(0) {}

            temp.VarName = Me.VarName

            temp.NBase = Me.NBase

            temp.VarIn = Me.VarIn
            temp.G = Me.G
            If Me.NVector IsNot Nothing Then
                temp.NVector = (CType(Me.NVector.Clone, Double()))
            End If
            If Me.Mult IsNot Nothing Then
                temp.Mult = (CType(Me.Mult.Clone, Double()))
            End If

            Return temp
        End Function

    End Structure
End Module
