' Declares data records and no procedures: nine serializable structures built from Doubles,
' Integers, a few strings and nested records, plus two plain structures, ContrastSpec and
' ValueList, that each keep a count beside an array. Every type here is a Structure, so assigning
' one or passing it ByVal copies each scalar and each nested structure. Array fields such as Ns,
' S, C and X are references, so a copy shares them with the original. The Serializable attribute
' marks a record so that a runtime serializer can write all of its fields at once.
Imports System.Math

Module AdjustmentModels
#Region "Structures"

    ''' <summary>
    ''' AUC and CMax are two nested AUCCMaxDetailType records, so an AUCCMaxType carries three full
    ''' sets of fields. Both nested records are copied whole on assignment, and a change made
    ''' through a copy never reaches the original.
    ''' </summary>
    <Serializable()> Structure AUCCMaxType
        Dim j As Integer
        Dim AUC As AUCCMaxDetailType
        Dim CMax As AUCCMaxDetailType
        Dim Rho As Double
        ''' <summary>
        ''' Alpha, Power, N, N1 and N2 exist here and again inside AUC and CMax. They are
        ''' independent fields, and nothing in the structure keeps the three copies equal.
        ''' </summary>
        Dim Alpha As Double
        Dim Power As Double
        Dim Beta As Double
        Dim N As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim Finish As Integer
        Dim iter As Integer
        Dim Old1 As Double
        Dim Old2 As Double
        Dim BetaTrial As Double
        Dim PowerTrial As Double
    End Structure

    ''' <summary>
    ''' Every field is a Double except j, so a copy is fully independent and a value declared
    ''' without assignment has all fields at 0.
    ''' </summary>
    <Serializable()> Structure AUCCMaxDetailType
        Dim MeanT As Double
        Dim MeanR As Double
        Dim MeanRatio As Double
        Dim LogMeanRatio As Double
        Dim Sw As Double
        Dim RL As Double
        Dim RU As Double
        Dim TL As Double
        Dim TU As Double
        Dim LogRL As Double
        Dim LogRU As Double
        Dim Alpha As Double
        Dim Power As Double
        Dim PowerTrial As Double
        Dim BetaTrial As Double
        Dim N As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim DF As Double
        Dim RMean As Double
        Dim j As Integer
    End Structure

    ''' <summary>
    ''' All fields are Double or Integer, so copies never share state, and a default
    ''' BridgeDetailType has every field at 0.
    ''' </summary>
    <Serializable()> Structure BridgeDetailType
        Dim Alpha As Double
        Dim A1 As Double
        Dim A2 As Double
        Dim A3 As Double
        Dim M1 As Double
        Dim M2 As Double
        Dim Pb1 As Double
        Dim Pb2 As Double
        Dim Po1 As Double
        Dim Po2 As Double
        Dim Rsnr As Double
        Dim C1 As Double
        Dim C2 As Double
        Dim S1 As Double
        Dim S2 As Double
        Dim Sigma As Double
        Dim PowerOriginal As Double
        ''' <summary>
        ''' Beta and Power are stored separately, and nothing in the structure derives one from the
        ''' other.
        ''' </summary>
        Dim Beta As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim R As Double
        Dim PctN1 As Double
        Dim D As Double
        Dim E As Double
        Dim F As Double
        Dim Factual As Double
        Dim CV As Double
        Dim Delta As Double
        Dim Power As Double
        Dim PowerTrial As Double
        Dim N As Double
        Dim W As Double
        Dim W2 As Double
        ''' <summary>
        ''' EquivType, SolveType and UseR are plain Integers rather than enums, so any Integer value
        ''' can be stored and the structure applies no range to it.
        ''' </summary>
        Dim EquivType As Integer
        Dim SolveType As Integer
        Dim Finish As Integer
        Dim HoldInputPower As Double
        Dim iter As Integer
        Dim J As Integer
        Dim Old1 As Double
        Dim Old2 As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim UseR As Integer
    End Structure

    ''' <summary>
    ''' Mixes scalar settings with one nested LinearModelTypes.AnalysisResults in P. It has the same
    ''' fields as VECIType, except that it holds OD and ODType where VECIType holds RW, VE and
    ''' VEtype.
    ''' </summary>
    <Serializable()> Structure ORCICCType
        Dim CL As Double
        Dim AltHypo As Integer
        Dim DesignType As Integer
        Dim Finish As Integer
        Dim HighMeans As Integer
        Dim HoldInputPower As Double
        Dim iter As Integer
        Dim J As Integer
        Dim LCL As Double
        Dim Method As Integer
        Dim N As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim Old1 As Double
        Dim Old2 As Double
        Dim P As LinearModelTypes.AnalysisResults
        Dim P1 As Double
        Dim P2 As Double
        Dim PrecType As Integer
        Dim TestType As Integer
        Dim TestStatistic As Integer
        Dim UseR As Integer
        Dim UCL As Double
        Dim OD As Double
        Dim ODType As Integer
        Dim Width As Double
        Dim WidthTrial As Double
    End Structure

    ''' <summary>
    ''' Apart from Name and the array Ns, every field is a Double or Integer. Strings cannot be
    ''' changed in place, so Ns is the only field through which a copy and its original can affect
    ''' each other.
    ''' </summary>
    <Serializable()> Structure PASSEquivRType
        Dim Alpha As Double
        Dim AltHypo As Integer
        Dim Beta As Double
        Dim BetaTrial As Double
        Dim CC As Integer
        Dim CM As Double
        Dim COType As Integer
        Dim COV As Double
        Dim CVb As Double
        Dim CVe As Double
        Dim DesignType As Integer
        Dim DF As Double
        Dim Diff As Double
        Dim EVal As Double
        Dim Finish As Integer
        Dim F As Double
        Dim ForceEqual As Integer
        Dim HighMeans As Integer
        Dim HoldInputPower As Double
        Dim iter As Integer
        Dim J As Integer
        Dim LimitsEqual As Integer
        Dim Lam As Double
        Dim LLVal As Double
        Dim LnR0Val As Double
        Dim LnRVal As Double
        Dim M As Double
        Dim N As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim Name As String
        Dim NIM As Double
        Dim NRatio As Double
        ''' <summary>
        ''' Ns starts as Nothing and has to be allocated, for example with ReDim, before any element
        ''' is read or written. NumNs is a separate count that nothing here ties to Ns.Length.
        ''' </summary>
        Dim Ns() As Double
        Dim NumNs As Integer
        Dim NumSeqs As Integer
        Dim NumPeriods As Integer
        Dim NumClusters As Integer
        ''' <summary>
        ''' NumClusters is an Integer while NumClustersc is a Double. Converting a Double into
        ''' NumClusters with CInt rounds half to even, so 2.5 becomes 2 and 3.5 becomes 4.
        ''' </summary>
        Dim NumClustersc As Double
        Dim Old1 As Double
        Dim Old2 As Double
        Dim OR0 As Double
        Dim OR1 As Double
        Dim Power As Double
        Dim PowerTrial As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim R0 As Double
        Dim R0Val As Double
        Dim R1 As Double
        Dim Rho As Double
        Dim RL As Double
        Dim RMean As Double
        Dim RU As Double
        Dim RVal As Double
        Dim S As Double
        Dim Sb As Double
        Dim Sigma As Double
        Dim SigmaXbar As Double
        Dim Sm As Double
        Dim SType As Integer
        Dim Sw As Double
        Dim TestType As Integer
        Dim TestStatistic As Integer
        Dim ThetaL As Double
        Dim ThetaU As Double
        Dim TL As Double
        Dim TMean As Double
        Dim TU As Double
        Dim ULVal As Double
        Dim UseR As Integer
        Dim Xa As Double
        Dim Xa1 As Double
        Dim Xa2 As Double
    End Structure

    <Serializable()> Structure VECIType
        Dim CL As Double
        Dim AltHypo As Integer
        Dim DesignType As Integer
        Dim Finish As Integer
        Dim HighMeans As Integer
        Dim HoldInputPower As Double
        Dim iter As Integer
        Dim J As Integer
        Dim LCL As Double
        Dim Method As Integer
        Dim N As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim Old1 As Double
        Dim Old2 As Double
        Dim P As LinearModelTypes.AnalysisResults
        Dim P1 As Double
        Dim P2 As Double
        Dim PrecType As Integer
        Dim RW As Double
        Dim TestType As Integer
        Dim TestStatistic As Integer
        Dim UseR As Integer
        Dim UCL As Double
        Dim VE As Double
        Dim VEtype As Integer
        Dim Width As Double
        Dim WidthTrial As Double
    End Structure

    ''' <summary>
    ''' Apart from three ValueList fields and the enum-typed AltHypoDirectionNI, every field is a
    ''' Double or Integer. Copying a BADetailType copies each ValueList's Count, Label and Title but
    ''' shares its X array.
    ''' </summary>
    <Serializable()> Structure BADetailType ' BADetailType
        Dim A As Double
        Dim ATime As Double
        Dim FTime As Double
        Dim TTime As Double
        Dim Alpha As Double
        Dim AssuranceTrial As Double
        Dim Assurance As Double
        Dim AltHypo As Integer
        ''' <summary>
        ''' Starts at the enum's zero value, whether or not the enum declares a member equal to 0.
        ''' </summary>
        Dim AltHypoDirectionNI As PASS_2025.Enums._AltHypoDirection3
        Dim Beta As Double
        Dim BetaTrial As Double
        Dim CV As Double
        Dim d1 As Double
        Dim d2 As Double
        Dim DL As Double
        Dim Disp As Double
        Dim E As Double
        Dim Ed1 As Double
        Dim Ed2 As Double
        Dim E1 As Double
        Dim E2 As Double
        Dim Fe As Double
        Dim Gamma As Double
        Dim h1 As Double
        Dim h2 As Double
        Dim HR As Double

        Dim KK2 As Double
        Dim K2Hold As Double
        Dim KK2Hold As Double
        Dim K1 As Double
        Dim K2 As Double
        Dim KT As Double
        Dim L1 As Double
        Dim L2 As Double
        Dim Loss1 As Double
        Dim M1 As Double
        Dim M2 As Double
        Dim MAve As Double
        Dim MT As Double
        Dim Mu As Double
        Dim NIHR As Double
        Dim P0 As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim Prop1 As Double
        Dim Prop2 As Double
        Dim PR As Double
        Dim PL As Double
        Dim Ro As Double
        Dim R0 As Double
        Dim R1 As Double
        Dim RR As Double
        Dim RR0 As Double
        Dim RRL As Double
        Dim RRU As Double
        Dim S1 As Double
        Dim S2 As Double
        Dim SMHR As Double
        Dim SD As Double
        Dim SD1 As Double
        Dim SD2 As Double
        Dim T1 As Double
        Dim TL As Double
        Dim TU As Double
        Dim V0 As Double
        Dim V1 As Double
        Dim w1 As Double
        Dim w2 As Double
        Dim HoldInputPower As Double
        Dim df As Double
        Dim MaxIters As Integer
        Dim N As Double
        Dim N1 As Double
        Dim N2 As Double
        Dim NCP As Double
        Dim NRatio As Double
        Dim Old1 As Double
        Dim Old2 As Double
        Dim Power As Double
        Dim PowerTrial As Double
        Dim ParmType As Integer
        Dim Delta As Double
        Dim NIM As Double
        Dim EL As Double
        Dim EU As Double
        ''' <summary>
        ''' NumDeltaXs is stored apart from DeltaX.Count, so the two counts can differ, and nothing
        ''' in the structure reconciles them.
        ''' </summary>
        Dim NumDeltaXs As Integer
        Dim DeltaX As ValueList
        Dim PrDeltas As ValueList
        Dim TargetR As Double
        Dim APower As ValueList
        Dim Xa As Double
        Dim Xa1 As Double
        Dim Xa2 As Double
        Dim Sigma As Double
        Dim SigmaXbar As Double
        Dim SigmasEqual As Integer
        Dim SM As Double
        Dim V As Double
        Dim U As Double
        Dim W As Double
        Dim Z0 As Double
        Dim Za As Double
        Dim Za1 As Double
        Dim Za2 As Double
        Dim WhichTest As Integer
        Dim PriorType As Integer
        Dim TestType As Integer
        Dim TestStatistic As Integer
        Dim NullVarianceType As Integer
        Dim Finish As Integer
        Dim HighMeans As Integer
        Dim SigmasKnown As Integer
        Dim UseR As Integer
        Dim iter As Integer
        Dim J As Integer
    End Structure

    ''' <summary>
    ''' All fields are scalars. NumClusters here is a Double, unlike the Integer field of that name
    ''' in PASSEquivRType, so a fractional value such as 12.5 is kept as is.
    ''' </summary>
    <Serializable()> Structure Prop2StrCRDetailType
        Dim Alpha As Double
        Dim AltHypo As Integer
        Dim Beta As Double
        Dim BetaTrial As Double
        Dim CM As Double
        Dim COType As Integer
        Dim COV As Double
        Dim DF As Double
        Dim Diff As Double
        Dim Finish As Integer
        Dim iter As Integer
        Dim J As Integer
        Dim M As Double
        Dim N As Double
        Dim NumClusters As Double
        Dim NumClustersc As Double
        Dim NumStrata As Integer
        Dim Old1 As Double
        Dim Old2 As Double
        Dim OR0 As Double
        Dim OR1 As Double
        Dim Power As Double
        Dim PowerTrial As Double
        Dim P1 As Double
        Dim P2 As Double
        Dim Rho As Double
        Dim Sigma As Double
        Dim TestType As Integer
    End Structure

    ''' <summary>
    ''' Pairs an array of PowerTypes.StrataType with one detail record. A copy gets its own E but
    ''' shares S, so writing S(i) through either copy is seen through both.
    ''' </summary>
    <Serializable()> Structure Prop2StrCRHoldType
        Dim S() As PowerTypes.StrataType
        Dim E As Prop2StrCRDetailType
    End Structure

#End Region

#Region "Types"

    ''' <summary>
    ''' NumRows and NumCols sit beside C, but nothing ties them to its bounds, and C is Nothing
    ''' until allocated. VB upper bounds are inclusive, so ReDim C(NumRows - 1, NumCols - 1) gives
    ''' exactly NumRows by NumCols cells; for example, bounds (1, 2) give 2 by 3.
    ''' </summary>
    Structure ContrastSpec
        Dim NumRows As Integer
        Dim NumCols As Integer
        Dim Kind As Integer
        Dim C(,) As Double
    End Structure

    ''' <summary>
    ''' Count is stored apart from X, so X.Length need not equal it. ReDim X(Count - 1) yields Count
    ''' elements: Count = 5 gives X(0) through X(4), and Count = 0 gives an empty array through
    ''' ReDim X(-1).
    ''' </summary>
    Structure ValueList
        Dim Count As Integer
        Dim X() As Double
        Dim Label As String
        Dim Title As String
    End Structure

#End Region
End Module
