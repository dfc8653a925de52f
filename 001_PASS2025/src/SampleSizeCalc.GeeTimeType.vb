' Holds a Times vector with M and variable settings, and implements ICloneable so that the copy
' owns its Times array.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeTimeType
        Implements System.ICloneable
        Dim InType As Integer


        Dim VarIn As Integer
        Dim VarName As String

        Dim M As Integer
        Dim Times() As Double
        ''' <summary>
        ''' Copies every field; Times is duplicated with Array.Clone, or becomes a one-element zero
        ''' array when the source has none, so the copy's Times is never Nothing.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GeeTimeType
            temp.InType = Me.InType


            temp.M = Me.M
            temp.Times = New Double(0) {}
            If Me.Times IsNot Nothing Then
                temp.Times = (CType(Me.Times.Clone, Double()))
            End If

            temp.VarIn = Me.VarIn
            temp.VarName = Me.VarName
            Return temp
        End Function

    End Structure
End Module
