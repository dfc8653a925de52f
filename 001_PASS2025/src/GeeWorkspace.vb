' Working record that holds arrays of GeeQijType, GeeQType, GeeRhoType and GeeTimeType
' descriptors, the VarParU, FirstIMS and LastIMS vectors, loop counters, column positions, a
' title, and one chart and one plot record. Copying it by assignment shares its arrays, and
' copying an element does not duplicate that element's inner arrays unless its Clone is called;
' GeeQijType has no Clone.
Partial Friend Module SampleSizeCalc
    Public Structure GeeWorkspace
        Dim VarParU() As Double
        Dim Q() As GeeQijType
        Dim M As Integer
        Dim GeeQ() As GeeQType
        Dim FirstIMS() As Double
        Dim LastIMS() As Double
        Dim Rhoo() As GeeRhoType
        Dim Tms() As GeeTimeType

        Dim RowsP As Integer
        Dim ColsP As Integer
        Dim ColNum As Integer
        Dim ColNum1 As Integer
        Dim ColNum2 As Integer
        Dim S As Integer
        Dim Dropouts As Integer
        Dim G1 As Integer
        Dim G2 As Integer
        Dim K1 As Integer
        Dim K2 As Integer
        Dim Inv As Integer

        Dim Title As String

        Dim i As Integer
        Dim j As Integer

        Dim k As Integer
        Dim l1 As Integer
        Dim l2 As Integer
        Dim N1 As Integer
        Dim N2 As Integer
        Dim G As Integer
        Dim DataColS As Integer
        Dim DataColE As Integer
        Dim RowCount As Integer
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

        ''' <summary>
        ''' C and P here are single PassStructures records, whereas PowerWorkspace and
        ''' GeeResultState hold arrays of them.
        ''' </summary>
        Dim C As PassStructures.PassChartType
        Dim P As PassStructures.PassPlotType
        Dim NumberOfSecondaryYAxes As Integer

    End Structure
End Module
