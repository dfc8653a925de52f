' Describes one column of values with its input settings and error state, and implements
' ICloneable so that a copy can own a separate Values array rather than share the original's.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GEEColumnOfDataType
        Implements System.ICloneable

        Dim InType As Integer

        Dim DataRangeFlag As Integer


        Dim ColNum As Integer

        Dim ColName As String

        Dim NumValues As Integer


        Dim Values() As Double
        Dim ErrFlag As Integer
        Dim ErrMsg As String
        ''' <summary>
        ''' Copies each field; Values becomes an Array.Clone copy, or a one-element zero array when
        ''' the source holds Nothing, so the copy's Values is never Nothing. The result is an Object
        ''' and must be cast back with CType.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GEEColumnOfDataType
            temp.InType = Me.InType


            temp.Values = New Double(0) {}

            temp.DataRangeFlag = Me.DataRangeFlag
            temp.ColNum = Me.ColNum

            temp.NumValues = Me.NumValues
            temp.ColName = Me.ColName

            If Me.Values IsNot Nothing Then
                ' Cloning a Double array gives new storage, so later writes to either array leave
                ' the other unchanged.
                temp.Values = (CType(Me.Values.Clone, Double()))
            End If

            temp.ErrFlag = Me.ErrFlag

            temp.ErrMsg = Me.ErrMsg


            Return temp

        End Function

    End Structure
End Module
