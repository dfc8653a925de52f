' Has the same descriptor arrays as GeeWorkspace (Q, GeeQ, FirstIMS, LastIMS, Rhoo, Tms) but
' starts with a U11j vector instead of VarParU, adds fields such as ColOneMinus, jgrp and jj, and
' lacks H, H1, H2, chi1, chi2, G2 and Inv.
Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Like GeeWorkspace it has no Clone, so assigning it shares every array, including the inner
    ''' arrays of the elements in Q, GeeQ, Rhoo and Tms.
    ''' </summary>
    Public Structure GeeWorkspaceB
        Dim U11j() As Double
        Dim Q() As GeeQijType
        Dim M As Integer
        Dim GeeQ() As GeeQType
        Dim FirstIMS() As Double
        Dim LastIMS() As Double
        Dim Rhoo() As GeeRhoType
        Dim Tms() As GeeTimeType
        Dim temp1D As Integer
        Dim temp2D As Integer

        Dim RowCount As Integer
        Dim RowsP As Integer

        Dim ColsP As Integer
        Dim ColNum As Integer
        Dim ColNum1 As Integer
        Dim ColNum2 As Integer
        Dim ColOneMinus As Integer
        Dim S As Integer
        Dim Dropouts As Integer
        Dim G1 As Integer

        Dim Title As String
        Dim temp As Integer
        Dim i As Integer
        Dim j As Integer

        Dim k As Integer
        Dim l As Integer
        Dim l1 As Integer
        Dim l2 As Integer
        Dim N1 As Integer
        Dim N2 As Integer
        Dim G As Integer
        Dim DataColS As Integer
        Dim DataColE As Integer

        Dim TaskCount As Integer
        Dim hita As Integer
        Dim hitd As Integer
        Dim miss As Integer
        Dim k1 As Integer
        Dim k2 As Integer
        Dim h3 As Integer

        Dim ilast As Integer
        Dim igrp As Integer
        Dim jgrp As Integer
        Dim jj As Integer

        Dim C As PassStructures.PassChartType
        Dim P As PassStructures.PassPlotType
        Dim NumberOfSecondaryYAxes As Integer

    End Structure
End Module
