' Describes a set of Q values with four GEEColumnOfDataType columns, index and P vectors, a Qij
' matrix, first and last bounds, counts, times and a weight. Its Clone duplicates every array and
' clones each nested column, so a cloned GeeQType shares no array with its source.
Partial Friend Module SampleSizeCalc
    <Serializable()> _
    Public Structure GeeQType
        Implements System.ICloneable
        Dim InType As Integer

        Dim ImMm As Integer

        Dim VarIn_IM As Integer
        Dim VarIn_MM As Integer
        Dim CMP_IM As GEEColumnOfDataType
        Dim CTm_IM As GEEColumnOfDataType
        Dim CMP_MM As GEEColumnOfDataType
        Dim CTm_MM As GEEColumnOfDataType

        Dim M As Integer
        Dim Qi() As Double
        Dim PmIndex() As Double
        Dim PMi_IM() As Double
        Dim PMi_MM() As Double
        Dim Qij(,) As Double
        Dim QValue As Double
        Dim FirstIM As Double
        Dim LastIM As Double
        Dim FirstMM As Double
        Dim LastMM As Double
        Dim NQiIMs As Integer
        Dim NQiMMs As Integer

        Dim Times() As Double
        Dim Weight As Double
        ''' <summary>
        ''' Scalar fields are copied directly; Qi, PmIndex, PMi_IM and PMi_MM fall back to
        ''' one-element zero arrays and Qij to a 1-by-1 zero matrix when the source has none, while
        ''' Times stays Nothing in that case.
        ''' </summary>
        Friend Function Clone() As Object Implements System.ICloneable.Clone
            Dim temp As New GeeQType
            temp.InType = Me.InType

            temp.M = Me.M
            temp.Qij = New Double(0, 0) {}
            temp.PMi_MM = New Double(0) {}
            temp.Qi = New Double(0) {}
            temp.PmIndex = New Double(0) {}
            temp.VarIn_MM = Me.VarIn_MM
            temp.PMi_IM = New Double(0) {}

            temp.ImMm = Me.ImMm
            temp.VarIn_IM = Me.VarIn_IM

            If Qi IsNot Nothing Then
                temp.Qi = (CType(Me.Qi.Clone(), Double()))
            End If

            If (Me.PmIndex IsNot Nothing) Then
                temp.PmIndex = (CType(Me.PmIndex.Clone(), Double()))
            End If
            If (Me.PMi_IM IsNot Nothing) Then
                temp.PMi_IM = (CType(Me.PMi_IM.Clone(), Double()))
            End If
            If (Me.PMi_MM IsNot Nothing) Then
                temp.PMi_MM = (CType(Me.PMi_MM.Clone(), Double()))
            End If
            If (Me.Qij IsNot Nothing) Then
                ' Cloning a two-dimensional array keeps its bounds, so a source with indices 0 to
                ' 2 in each dimension gives a 3-by-3 copy.
                temp.Qij = (CType(Me.Qij.Clone(), Double(,)))
            End If


            If (Me.Times IsNot Nothing) Then
                temp.Times = (CType(Me.Times.Clone(), Double()))
            End If

            ' The nested columns are structures and never Nothing, so Clone can be called on them
            ' even when they were never set; an unset column's copy gets a one-element Values
            ' array, and each Object result is cast back with CType.
            temp.CMP_IM = CType(CMP_IM.Clone(), GEEColumnOfDataType)
            temp.CTm_IM = CType(CTm_IM.Clone(), GEEColumnOfDataType)
            temp.CMP_MM = CType(CMP_MM.Clone(), GEEColumnOfDataType)
            temp.CTm_MM = CType(CTm_MM.Clone(), GEEColumnOfDataType)

            temp.LastMM = Me.LastMM
            temp.LastIM = Me.LastIM
            temp.Weight = Me.Weight

            temp.NQiIMs = Me.NQiIMs
            temp.FirstIM = Me.FirstIM

            temp.QValue = Me.QValue
            temp.NQiMMs = Me.NQiMMs
            temp.FirstMM = Me.FirstMM
            Return temp
        End Function
    End Structure
End Module
