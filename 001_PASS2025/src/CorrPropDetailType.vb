Partial Friend Module SampleSizeCalc
    ''' <summary>
    ''' Inputs and results for a correlated-proportion calculation. It holds only scalars and
    ''' strings, so plain assignment already gives an independent copy and no Clone is needed.
    ''' </summary>
    <Serializable()> _
    Public Structure CorrPropDetailType
        ''' <summary>
        ''' Fields declared with Dim inside a Structure are Public, so callers read and write these
        ''' inputs and results directly. In a new instance, every Double starts at 0.
        ''' </summary>
        Dim Alpha As Double
        Dim ApproxN As Double
        Dim CL As Double
        Dim Power As Double
        Dim ActualPower As Double
        Dim AltHypo As Integer

        ''' <summary>
        ''' In a new instance ErrMsg starts as Nothing, not as a string, so code that reads it
        ''' should allow for Nothing. ErrFlag starts at 0.
        ''' </summary>
        Dim ErrMsg As String
        Dim ErrFlag As Integer
        Dim N As Double
        Dim M As Double
        Dim Pt As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim P11 As Double
        Dim P10 As Double
        Dim P01 As Double
        Dim P00 As Double
        Dim Ps As Double
        Dim P12 As Double
        Dim P21 As Double
        Dim H1 As Double
        Dim H1Out As Double
        Dim Ratio As Double
        Dim OddsRatio As Double
        Dim Diff As Double
        Dim Sigma As Double
        Dim ES As Double
        Dim WL As Double
        Dim WU As Double
        Dim Rho As Double
        Dim RhoIn As Double
        Dim PMT As Double
        Dim PMC As Double
        Dim PowerTrial As Double
        Dim BetaTrial As Double
        Dim B2 As Double
        Dim PDiscord As Double
        Dim Width As Double
        Dim WidthActual As Double
        ''' <summary>
        ''' Search through ApproxUsedForExact are Integer fields. A Double converted into one rounds
        ''' half to even, so 1.5 becomes 2 and 2.5 also becomes 2.
        ''' </summary>
        Dim Search As Integer
        Dim ParmType As Integer
        Dim TestType As Integer
        Dim ProbInType As Integer
        Dim RhoType As Integer
        Dim MissType As Integer
        Dim ECode As Integer
        Dim SolveFor As Integer
        Dim CalcApproxPower As Integer
        Dim ApproxUsedForExact As Integer
    End Structure
End Module
