' Holds a RhoMat matrix with a single RhoValue, Theta, BasePct, counts, and an error flag and
' message, and implements ICloneable so that a copy has its own RhoMat.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeRhoType
        Implements System.ICloneable
        Dim InType As Integer
        Dim VarIn As Integer

        Dim M As Integer
        Dim NumRhos As Integer
        Dim RhoValue As Double
        Dim RhoMat(,) As Double
        Dim Theta As Double

        Dim BasePct As Double
        Dim ErrFlag As Integer
        Dim ErrMsg As String
        ''' <summary>
        ''' Copies every field; RhoMat is duplicated with Array.Clone, keeping its bounds, or
        ''' replaced by a 1-by-1 zero matrix when the source has none, so the copy's RhoMat is never
        ''' Nothing.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GeeRhoType
            temp.InType = Me.InType


            temp.M = Me.M
            temp.NumRhos = Me.NumRhos
            temp.RhoValue = Me.RhoValue
            temp.RhoMat = New Double(0, 0) {}
            If Me.RhoMat IsNot Nothing Then
                temp.RhoMat = (CType(Me.RhoMat.Clone, Double(,)))
            End If

            temp.Theta = Me.Theta
            temp.BasePct = Me.BasePct
            temp.VarIn = Me.VarIn

            temp.ErrFlag = Me.ErrFlag
            temp.ErrMsg = Me.ErrMsg
            Return temp
        End Function

    End Structure
End Module
