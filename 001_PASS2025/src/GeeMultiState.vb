Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Working state for the GEE routines across several groups. Scale is Double, while Scale1,
    ''' Scale2, ScaleB and ScaleW are Integer and cannot hold a fractional Scale. It is not
    ''' Serializable, and all group arrays stay shared after plain assignment. Use each element's
    ''' Clone for an independent copy.
    ''' </summary>
    Public Structure GeeMultiState
        ''' <summary>
        ''' Each array field, from VarParU through Con, is Nothing in a new instance. It must be
        ''' assigned or given bounds with ReDim before use, or indexing it throws
        ''' NullReferenceException.
        ''' </summary>
        Dim VarParU() As Double
        Dim NumVarParU As Integer
        Dim Scale As Double
        Dim Q() As GeeQijType
        Dim M As Integer
        Dim GeeQ() As GeeQType
        Dim FirstIMS() As Double
        Dim LastIMS() As Double
        Dim WeightIMS() As Double
        Dim Rhoo() As GeeRhoType
        Dim Mui() As GeeMuiType
        Dim Mu0i() As GeeMu0iType
        Dim Mu1i() As GeeMu1iType
        Dim Ri() As GeeRiType
        Dim Ni() As GeeNiType

        Dim Tms() As GeeTimeType
        Dim Con() As GeeContrastType
        Dim G As Integer
        Dim GrpIn As Integer

        Dim Groups As Integer
        Dim N1In As Integer
        Dim N0In As Integer

        Dim DropoutIn As Integer
        ''' <summary>
        ''' The Integer fields start at 0. Visual Basic checks integer arithmetic for overflow by
        ''' default, so a count that passes 2,147,483,647 raises OverflowException instead of
        ''' wrapping to a negative number.
        ''' </summary>
        Dim TotalRowCount As Integer
        Dim BinSS As Integer
        Dim ContSS As Integer
        Dim Group As Integer
        Dim DBIn As Integer
        Dim IncludeBin As Integer
        Dim INI As Integer
        Dim RowCount As Integer
        Dim ColCount As Integer
        Dim RowsP As Integer
        Dim ColsP As Integer
        Dim ColNum As Integer
        Dim ColNum1 As Integer
        Dim ColNum2 As Integer
        Dim S As Integer
        Dim ts As Integer
        ''' <summary>
        ''' Title and OutTitle are the only String fields, and both start as Nothing.
        ''' </summary>
        Dim Title As String
        Dim td As Integer
        Dim G1 As Integer
        Dim G2 As Integer
        Dim temp As Integer
        Dim OutTitle As String
        Dim K1 As Integer
        Dim K2 As Integer
        Dim Inv As Integer
        ''' <summary>
        ''' Dropouts, C and P hold values of types from ArrayHelpers and PassStructures. Whether
        ''' assigning this structure copies them or shares them depends on whether those types are
        ''' structures or classes.
        ''' </summary>
        Dim Dropouts As ArrayHelpers.DropoutType
        Dim NInv As Integer
        Dim Okay As Integer
        ''' <summary>
        ''' Converting Scale into Scale1, Scale2, ScaleB or ScaleW with CInt rounds half to even, so
        ''' 2.5 gives 2 and 3.5 gives 4. A Scale outside the Integer range raises OverflowException.
        ''' </summary>
        Dim Scale1 As Integer
        Dim Scale2 As Integer
        Dim ScaleB As Integer
        Dim ScaleW As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim l1 As Integer
        Dim l2 As Integer
        Dim N1 As Integer
        Dim N2 As Integer
        Dim DataColS As Integer
        Dim DataColE As Integer
        Dim temp2 As Integer
        Dim TaskCount As Integer
        Dim hita As Integer
        Dim hitd As Integer
        Dim miss As Integer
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
        Dim C As PassStructures.PassChartType
        Dim P As PassStructures.PassPlotType
        Dim NumberOfSecondaryYAxes As Integer
    End Structure
End Module
