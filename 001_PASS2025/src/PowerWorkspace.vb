' Large working record with public fields filled directly by callers. ComputeWeights reads its N
' and the ColValue of X(1) onward, and writes PowerSum and PowerProduct into Panels(index).Detail.
' The other fields hold chart and plot arrays, test statistics, rho and trial lists, a
' six-dimensional PowerGrid, error lists, labels and titles, a dropout record and a nested
' ResultBlock.
Partial Friend Module SampleSizeCalc
    Public Structure PowerWorkspace
        Dim A As Double
        Dim Alpha As Double
        Dim WaldTestStat() As Double
        Dim WaldsTest As String
        Dim Msg2 As String
        Dim Minus2LogLikeli As Double
        Dim C() As PassStructures.PassChartType
        Dim LogLikeliStats() As Double
        Dim TestResults(,) As Double
        Dim Compound_Symmetry_entry As Integer
        Dim RhoStep As Double
        Dim RhoList() As Double
        Dim QijType As Integer
        Dim M As Integer
        Dim MCount As Integer
        Dim G As Integer
        Dim Nu As Integer
        Dim Tri As Integer
        Dim Comp As Integer
        Dim Sub0 As Integer

        Dim Vars As Integer

        Dim OutputAllTrialResults As Integer

        Dim Solve_For As Integer

        Dim Transform_Test_Results As Integer

        Dim VarIn As Integer

        Dim RhoMin As Double
        ''' <summary>
        ''' PowerGrid takes six indices, each starting at 0, and holds the product of its six
        ''' extents in Doubles.
        ''' </summary>
        Dim PowerGrid(,,,,,) As Double
        Dim TrialVal As Double
        Dim HoldMessage As String
        Dim DiagRho As Double
        Dim Approximate_Calc_Cutoff As Double
        Dim Hold As Double
        Dim DistinctTimes As Integer
        Dim ErrorMessage As String
        Dim ErrorNum As Integer
        Dim RhoValues() As Double
        Dim AltHypo As String
        Dim NumRhoErrors As Integer
        Dim K() As Double
        Dim Use_Approximation_for_Modest_N As Integer
        Dim Use_Previous_Trial_Rho_on_Next_Trial As Integer
        Dim P0 As Double
        Dim RhoMat2(,) As Double
        Dim MyErrorNums() As Integer
        Dim WaldsValue As String
        Dim DateString As String
        Dim ErrMsg() As String
        Dim WHold() As Double
        Dim LL As Double
        Dim ChiSq As Double
        Dim LL0 As Double
        Dim ChiSq0 As Double
        ''' <summary>
        ''' ComputeWeights subtracts the column product from N; for example, N = 120 and a product
        ''' of 24 give PowerSum = 96 before any scaling by flagged columns.
        ''' </summary>
        Dim N As Double
        Dim HoldFileName As String
        Dim Title As String
        Dim Dropouts As ArrayHelpers.DropoutType
        Dim DataTitle As String

        Dim Opt As Integer
        Dim Trial As Integer
        Dim Xtra As Integer
        Dim Sub1 As Integer
        Dim Sub2 As Integer
        Dim i1 As Integer
        Dim j1 As Integer
        Dim Sub5 As Integer

        Dim Tms() As Double
        Dim NumIters As Integer
        Dim RhoValue As Double
        Dim TestNum As Integer
        Dim RowCount As Integer
        Dim Round As Integer
        Dim ColK As Integer
        Dim TrialValues() As Double
        Dim NumRhoModels As Integer
        Dim OutTitle As String

        Dim ColCount As Integer
        Dim RhoCount As Integer
        Dim K1 As Integer
        Dim K2 As Integer
        Dim hita As Integer
        Dim hitd As Integer
        Dim misses As Integer

        Dim P() As PassStructures.PassPlotType
        Dim RowsP As Integer
        Dim ColsP As Integer
        Dim Power As Double
        Dim PowerValues() As Double
        Dim ColKeeper() As Integer
        Dim Msg3 As String
        Dim ChiSqDist As Double
        Dim BetaValues() As Double
        Dim ChiSqSig As Double
        Dim S() As Double
        Dim SubTitle As String
        Dim Footnote As String
        Dim ScaleValues() As Double
        Dim ColNum As Integer
        Dim ColNum1 As Integer
        Dim LabelText As String
        Dim ColNum2 As Integer
        Dim WaldTest As Double

        Dim ScalePer As Integer
        Dim ScaleDist As Integer
        Dim PowerDist As Integer
        Dim PowerSig As Integer
        Dim Df As Integer
        Dim Df0 As Integer
        Dim Trial1 As Integer
        Dim Sub4 As Integer
        Dim DataColE As Integer

        Dim Items() As Object
        Dim DataColS As Integer
        Dim MinValue As Double
        Dim Caption As String
        Dim Note As String
        Dim EndCol As Integer
        Dim MaxValue As Double
        Dim StartCol As Integer
        Dim temp As Integer
        ''' <summary>
        ''' Results nests a ResultBlock, which nests a ConfidenceBlock, which holds a ConfidenceItem
        ''' array; assigning the workspace copies the first two levels by value but shares that
        ''' array and every matrix inside it.
        ''' </summary>
        Dim Results As ResultBlock
        Dim Weights() As Double
        Dim Total As Double
        Dim ScaleB As Integer
        Dim ScaleW As Integer
        Dim Sub3 As Integer
        Dim DistValues() As Double
        Dim T2 As Double
        Dim DistCount As Integer
        Dim RowLabels() As String
        Dim ColLabels() As String
        Dim GroupLabels() As String
        Dim TimeLabels() As String
        Dim ModelName As String
        Dim Col1 As Integer
        Dim RhoDiag() As Double
        Dim Line1 As String
        Dim Line2 As String
        Dim Line3 As String
        Dim Line4 As String
        Dim Line5 As String
        Dim CompSym As Integer
        ''' <summary>
        ''' ComputeWeights indexes Panels with its index argument, so that element must exist and
        ''' its Flags array must be sized before the call.
        ''' </summary>
        Dim Panels() As PanelState
        Dim N1 As Integer
        Dim V As Double
        Dim Variance As Double
        Dim Covariance(,) As Double
        Dim N2 As Integer
        Dim Correlation(,) As Double
        Dim Nsub1 As Integer
        Dim Itm() As Integer
        Dim ReportName As String
        Dim W() As Double
        Dim Notes() As String
        ''' <summary>
        ''' X must hold at least ConstantHashValue(8) + 1 elements when the chosen panel's IsSet is
        ''' zero, or ConstantHashValue(12) + 1 otherwise, because ComputeWeights reads X(1) through
        ''' X(count).
        ''' </summary>
        Dim X() As ColumnData

    End Structure
End Module
