' Working record that holds single GeeMuiType records, arrays of GeeMuiType, GeeRiType, GeeNiType
' and GeeContrastType records, a VarParP vector, an ArrayHelpers.DropoutType record, many loop
' counters and column positions, a chart and a plot record, and a five-dimensional J array of
' IndexHolder. The element types all have Clone methods, and calling Clone rather than assigning
' is what gives a copied element its own arrays.
Partial Friend Module SampleSizeCalc
    Public Structure MultiFactorState

        Dim VarParP() As Double
        Dim NumVarParP As Integer
        Dim M As Integer
        ''' <summary>
        ''' Mu0i, Mu1i and Mui are GeeMuiType values, not GeeMu0iType or GeeMu1iType, so each
        ''' carries a MuVector rather than a Mu0 or Mu1 array.
        ''' </summary>
        Dim Mu0i As GeeMuiType
        Dim Mu1i As GeeMuiType
        Dim Mui As GeeMuiType

        ''' <summary>
        ''' The group arrays start as Nothing; indexing one before ReDim throws a
        ''' NullReferenceException.
        ''' </summary>
        Dim Mu0iGroup() As GeeMuiType
        Dim Mu1iGroup() As GeeMuiType
        Dim RiGroup() As GeeRiType
        Dim RiAltGroup() As GeeRiType
        Dim NiGroup() As GeeNiType
        Dim MuiGroup() As GeeMuiType

        Dim ConGroup() As GeeContrastType

        Dim NGrp() As Integer

        Dim G As Integer

        Dim GrpIn As Integer
        Dim Groups As Integer

        Dim DropoutIn As Integer

        Dim N1In As Integer

        Dim TotalRowCount As Integer

        Dim RowCount As Integer
        Dim ColCount As Integer
        Dim RowsP As Integer

        Dim ColsP As Integer
        Dim ColNum As Integer
        Dim ColNum1 As Integer
        Dim ColNum2 As Integer
        Dim S As Integer
        Dim ts As Integer
        Dim td As Integer
        Dim temp As Integer

        Dim Okay As Integer
        Dim Scale As Integer

        Dim Title As String
        Dim ScaleB As Integer
        Dim OutTitle As String

        Dim ScaleW As Integer
        Dim i As Integer
        Dim k As Integer
        Dim l As Integer
        Dim l1 As Integer

        Dim lto As String

        Dim l2 As Integer
        Dim N1 As Integer
        Dim N2 As Integer

        Dim Dropouts As ArrayHelpers.DropoutType

        Dim DataColS As Integer
        Dim DataColE As Integer
        Dim temp2 As Integer
        Dim TaskCount As Integer
        Dim hita As Integer
        Dim hitd As Integer
        Dim miss As Integer
        Dim k1 As Integer
        Dim k2 As Integer
        Dim H As Integer
        Dim H1 As Integer
        Dim H2 As Integer
        Dim h3 As Integer
        Dim chi1 As Integer
        Dim chi2 As Integer
        Dim ilast As Integer
        Dim igrp As Integer
        Dim jgrp As Integer
        Dim jj As Integer
        Dim jj1 As Integer
        Dim jj2 As Integer
        Dim jLast As Integer

        Dim igrp1 As Integer
        Dim igrp2 As Integer
        Dim lw As Integer
        Dim NumSubcats As Integer
        Dim NumExtra As Integer
        Dim row As Integer
        Dim ErrChk As Integer

        Dim pass As Integer
        Dim jgrp1 As Integer
        Dim jgrp2 As Integer
        Dim jgrp3 As Integer

        Dim C As PassStructures.PassChartType
        Dim P As PassStructures.PassPlotType
        Dim NumberOfSecondaryYAxes As Integer
        ''' <summary>
        ''' After ReDim of J every cell's Indices is still Nothing and needs its own ReDim; for
        ''' example, J(0, 0, 0, 0, 0).Indices must be sized before J(0, 0, 0, 0, 0).Indices(0) is
        ''' written, which works in place because an array element is a variable.
        ''' </summary>
        Dim J(,,,,) As IndexHolder

    End Structure
End Module
