' Holds one result's sizes, names, scalar Doubles and message together with a nested
' ConfidenceBlock and two tables; YTableData and StatusTable are two-dimensional and, like
' GrpColIn, start as Nothing.
Partial Friend Module SampleSizeCalc
    Public Structure ResultBlock
        Dim N As Integer
        Dim M As Integer
        Dim DBName As String
        Dim DepVar As String
        Dim NumGrps As Integer
        Dim GrpVar As String
        Dim ProcName As String
        Dim S As Double
        Dim SD As Double
        Dim SE As Double
        Dim NI As Integer
        Dim K As Double
        Dim MissProp As Double
        Dim Block As ConfidenceBlock
        Dim ResultLabel As String
        Dim ResultCount As Integer
        Dim GrpColIn() As Integer
        Dim YTableData(,) As Double
        Dim StatusTable(,) As Double
        Dim Msg As String
    End Structure
End Module
