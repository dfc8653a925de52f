' Gathers the fields of one result run: chart and plot arrays, log-likelihood and chi-square
' values, rho lists, a six-dimensional PowerGrid, error numbers and messages, titles and labels,
' input-type settings, panels and data columns. It has no methods, so callers fill and read each
' field directly, and assigning it copies scalars and strings but shares every array.
Partial Friend Module SampleSizeCalc
    Public Structure GeeResultState
        Dim A As Double
        Dim WaldsTest As String
        Dim Msg2 As String
        ''' <summary>
        ''' C and the later P hold PassStructures chart and plot records; both arrays start as
        ''' Nothing and need ReDim before any element is written.
        ''' </summary>
        Dim C() As PassStructures.PassChartType
        Dim LogLikeliStats() As Double
        Dim CompoundSymmetryEntry As Integer
        Dim RhoStep As Double
        Dim RhoList() As Double
        Dim QijType As Integer
        Dim M As Integer
        Dim MCount As Integer
        Dim G As Integer
        Dim RhoMin As Double
        ''' <summary>
        ''' PowerGrid is addressed by six indices, each starting at 0, and its size is the product
        ''' of the six extents; ReDim PowerGrid(2, 2, 2, 2, 2, 2) gives 3^6 = 729 Doubles.
        ''' </summary>
        Dim PowerGrid(,,,,,) As Double
        Dim TrialVal As Double
        Dim HoldMessage As String
        Dim DiagRho As Double
        Dim DistinctTimes As Integer
        Dim ApproxCutoff As Double
        Dim Hold As Double
        Dim ErrorNum As Integer
        Dim ErrorMessage As String
        Dim NumRhoErrors As Integer
        Dim AltHypo As String
        Dim SolveType As Integer
        Dim GrpIn As Integer
        Dim P0 As Double
        Dim RhoValues() As Double
        ''' <summary>
        ''' MyErrorNums and ErrMsg are separate arrays with nothing tying their lengths together, so
        ''' code that pairs them by index must size both.
        ''' </summary>
        Dim MyErrorNums() As Integer
        Dim Groups As Integer
        Dim WaldsValue As String
        Dim DateString As String
        Dim ErrMsg() As String
        Dim LL As Double
        Dim ChiSq As Double
        Dim LL0 As Double
        Dim ChiSq0 As Double
        Dim N As Double
        Dim HoldFileName As String
        Dim Title As String
        Dim DataTitle As String

        Dim DropoutIn As Integer
        Dim N0In As Integer
        Dim N1In As Integer
        Dim RatioDBIn As Integer
        Dim MuiInType As Integer
        Dim NinInType As Integer
        Dim SDInType As Integer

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
        Dim PowerValues() As Double
        Dim RowsP As Integer
        Dim ColsP As Integer
        Dim ColKeeper() As Integer
        Dim Msg3 As String
        Dim ChiSqDist As Double
        Dim ChiSqSig As Double
        Dim S() As Double
        Dim SubTitle As String
        Dim Footnote As String
        Dim ScaleValues() As Double
        Dim WaldTest As Double

        Dim ColNum As Integer
        Dim ColNum1 As Integer
        Dim ColNum2 As Integer
        Dim ScalePer As Integer
        Dim ScaleDist As Integer
        Dim PowerDist As Integer
        Dim PowerSig As Integer
        Dim Df As Integer

        Dim Items() As Object
        Dim DataColS As Integer
        Dim MinValue As Double
        Dim Caption As String
        Dim Note As String
        Dim EndCol As Integer
        Dim MaxValue As Double
        Dim StartCol As Integer
        Dim Total As Double
        Dim ScaleB As Integer
        Dim ScaleW As Integer
        Dim Sub3 As Integer
        Dim DistValues() As Double
        Dim T2 As Double
        Dim RowLabels() As String
        Dim ColLabels() As String
        Dim GroupLabels() As String
        Dim ModelName As String
        Dim Col1 As Integer
        Dim RhoDiag() As Double
        Dim Line1 As String
        ''' <summary>
        ''' Each PanelState here carries its own DetailState; reading Panels(i) into a local
        ''' variable copies the record, so changes must be written back through the array element.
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
        ''' Each ColumnData element has its own Matrix array, and that array is shared, not
        ''' duplicated, when an element is copied by assignment.
        ''' </summary>
        Dim X() As ColumnData

    End Structure
End Module
