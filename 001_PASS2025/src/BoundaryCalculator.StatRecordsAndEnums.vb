' Defines the value types that carry statistical results (T2 results, variance-test figures, a
' large bag of doubles and a confidence interval), plus the enumerations that select test sides,
' multiplicity correction, boundary family, power target and t-test variant. Each result structure
' implements ICloneable in the same way: a Friend Clone builds a fresh instance and assigns
' members one by one, and a Private explicit ICloneable.Clone forwards to it. T2VarType2 nests a
' BartlettType2 and clones it through that structure's own Clone, so the two must stay in step
' when fields change. MeanComparison groups a design, two means and two raw value arrays.
Partial Module BoundaryCalculator
#Region "User Defined Types"
    Partial Public Structure T2ResultsType2 : Implements ICloneable

        ''' <summary>
        ''' Members are copied one at a time into a new instance, so any member added to this
        ''' partial structure elsewhere is dropped from the copy unless a line is added here; Diff
        ''' alone goes through its own Clone rather than plain assignment.
        ''' </summary>
        Friend Function Clone() As Object
            Dim nT2ResultsType2 As New T2ResultsType2
            ' The Nothing check is required because calling Clone on a Nothing Diff would throw a
            ' NullReferenceException, and in that case the copy simply keeps its default Diff.
            If Not (Diff Is Nothing) Then nT2ResultsType2.Diff = Diff.Clone()
            nT2ResultsType2.DegreesOfFreedom1 = DegreesOfFreedom1
            nT2ResultsType2.T2AloneProb = T2AloneProb
            nT2ResultsType2.T2ConProb = T2ConProb
            nT2ResultsType2.T2ConDF = T2ConDF
            nT2ResultsType2.T2Alone = T2Alone
            nT2ResultsType2.T2Con = T2Con
            nT2ResultsType2.FStatistic = FStatistic
            nT2ResultsType2.T2Omit = T2Omit
            If Not (T2MCCnt Is Nothing) Then nT2ResultsType2.T2MCCnt = T2MCCnt
            nT2ResultsType2.T2MCSCnt = T2MCSCnt
            nT2ResultsType2.T2MCCCnt = T2MCCCnt
            If Not (T2MCProb Is Nothing) Then nT2ResultsType2.T2MCProb = T2MCProb
            nT2ResultsType2.T2MCSProb = T2MCSProb
            nT2ResultsType2.TStatistic = TStatistic
            nT2ResultsType2.DegreesOfFreedom2 = DegreesOfFreedom2
            nT2ResultsType2.T2Value = T2Value
            nT2ResultsType2.T2Prob = T2Prob
            nT2ResultsType2.T2OmitProb = T2OmitProb
            nT2ResultsType2.Variables = Variables
            nT2ResultsType2.T2StarProb = T2StarProb
            nT2ResultsType2.T2Star = T2Star
            nT2ResultsType2.T2StarDF = T2StarDF
            nT2ResultsType2.T2MCCProb = T2MCCProb
            Return nT2ResultsType2
        End Function
#Region "ICloneable Members"

        ''' <summary>
        ''' Being Private, this is only reachable through an ICloneable reference; it returns the
        ''' structure boxed as Object, so callers must cast it back to T2ResultsType2.
        ''' </summary>
        Private Function System_ICloneable_Clone() As Object Implements System.ICloneable.Clone
            Return Clone()
        End Function

#End Region

    End Structure

    <Serializable()>
    Public Structure T2VarType2 : Implements ICloneable
        ''' <summary>
        ''' BartlettType2 is itself a structure, so each T2VarType2 holds its own Bart values rather
        ''' than a shared reference.
        ''' </summary>
        Dim Bart As BartlettType2

#Region "ICloneable Members"

        Friend Function Clone() As Object
            Dim nT2VarType2 As New T2VarType2
            ' Bart.Clone returns a boxed Object, and assigning it to the BartlettType2 field
            ' relies on an implicit conversion from Object, which compiles only while strict type
            ' checking is off for this file.
            nT2VarType2.Bart = Bart.Clone()
            Return nT2VarType2
        End Function

        Private Function System_ICloneable_Clone() As Object Implements System.ICloneable.Clone
            Return Clone()
        End Function

#End Region

    End Structure

    <Serializable()>
    Public Structure BartlettType2 : Implements ICloneable
        Dim Cs As Double           'Bartlett's Statistic
        Dim CSProb As Double       'Prob. Level Of Bartlett's Statistic.
        Dim Df1 As Double       'DF1 of The F Statistic.
        Dim Df2 As Double      'DF2 of The F Statistic.
        Dim ErrFlag As Integer       'Var Homogeneity Test Flag
        Dim FA1S As Double           'Arithmetic F Ratio.
        Dim F As Double           'F Statistic For Shapiro Variance Test.
        Dim FProb As Double        'Prob. The F Is GreaterThan Observed F.
        Dim GA1S As Double            'Arith Prob(Variance H0 is True).
        Dim H1Logs As Double          'Prob (Variance H0 is True).
        Dim M As Double       'Multiplier in Bartlett's Test

#Region "ICloneable Members"

        ''' <summary>
        ''' All eleven fields are Double or Integer, so this member-by-member copy gives the same
        ''' result as assigning the structure directly; it must still be extended by hand when a
        ''' field is added.
        ''' </summary>
        Friend Function Clone() As Object
            Dim nBartlettType2 As New BartlettType2
            nBartlettType2.Cs = Cs
            nBartlettType2.Df1 = Df1
            nBartlettType2.Df2 = Df2
            nBartlettType2.ErrFlag = ErrFlag
            nBartlettType2.FA1S = FA1S
            nBartlettType2.F = F
            nBartlettType2.FProb = FProb
            nBartlettType2.GA1S = GA1S
            nBartlettType2.H1Logs = H1Logs
            nBartlettType2.M = M
            nBartlettType2.CSProb = CSProb
            Return nBartlettType2
        End Function

        Private Function System_ICloneable_Clone() As Object Implements System.ICloneable.Clone
            Return Clone()
        End Function

#End Region

    End Structure

    <Serializable()>
    Public Structure GSStatType : Implements ICloneable
        Dim H1, L1, U1, H2, L2, U2 As Double
        Dim H3, L3, U3, H4, L4, U4 As Double
        Dim H5, L5, U5, H6, L6, U6 As Double
        Dim H7, L7, U7 As Double

        Dim F As Double
        Dim MSSI As Double
        Dim MSSR As Double

        Dim B As Double
        Dim Nobs As Double
        Dim n As Double

        Dim S2dw As Double
        Dim S2di As Double

        Dim VB As Double
        Dim Sum_miInv As Double
        Dim Sum_mi2 As Double

        Dim Za As Double
        Dim Zb As Double
        Dim Chi2n1a As Double
        Dim Chi2n1a1 As Double
        Dim Chi2Nna As Double
        Dim Chi2Nna1 As Double

#Region "ICloneable Members"

        ''' <summary>
        ''' All 38 fields are copied in no particular order; order does not matter because each
        ''' assignment is independent, but a new field is silently left at zero in the copy unless a
        ''' line is added here.
        ''' </summary>
        Friend Function Clone() As Object
            Dim nGSStatType As New GSStatType
            nGSStatType.H1 = H1
            nGSStatType.VB = VB
            nGSStatType.Sum_miInv = Sum_miInv
            nGSStatType.U4 = U4
            nGSStatType.H5 = H5
            nGSStatType.Chi2n1a1 = Chi2n1a1
            nGSStatType.Chi2Nna = Chi2Nna
            nGSStatType.L5 = L5
            nGSStatType.U5 = U5
            nGSStatType.L7 = L7
            nGSStatType.U7 = U7
            nGSStatType.U2 = U2
            nGSStatType.H3 = H3
            nGSStatType.Zb = Zb
            nGSStatType.Chi2n1a = Chi2n1a
            nGSStatType.H2 = H2
            nGSStatType.L2 = L2
            nGSStatType.F = F
            nGSStatType.MSSI = MSSI
            nGSStatType.S2dw = S2dw
            nGSStatType.S2di = S2di
            nGSStatType.Nobs = Nobs
            nGSStatType.n = n
            nGSStatType.U6 = U6
            nGSStatType.H7 = H7
            nGSStatType.Sum_mi2 = Sum_mi2
            nGSStatType.Za = Za
            nGSStatType.L1 = L1
            nGSStatType.U1 = U1
            nGSStatType.H6 = H6
            nGSStatType.L6 = L6
            nGSStatType.L3 = L3
            nGSStatType.U3 = U3
            nGSStatType.H4 = H4
            nGSStatType.L4 = L4
            nGSStatType.Chi2Nna1 = Chi2Nna1
            nGSStatType.MSSR = MSSR
            nGSStatType.B = B
            Return nGSStatType
        End Function

        Private Function System_ICloneable_Clone() As Object Implements System.ICloneable.Clone
            Return Clone()
        End Function

#End Region

    End Structure

    <Serializable()>
    Public Structure GSCIType : Implements ICloneable
        Dim LCL As Double
        Dim UCL As Double
        Dim Value As Double
        Dim SD As Double
        Dim Z As Double

#Region "ICloneable Members"

        ''' <summary>
        ''' Five independent Double copies; the result is equal to the original field for field.
        ''' </summary>
        Friend Function Clone() As Object
            Dim nGSCIType As New GSCIType
            nGSCIType.Value = Value
            nGSCIType.Z = Z
            nGSCIType.SD = SD
            nGSCIType.LCL = LCL
            nGSCIType.UCL = UCL
            Return nGSCIType
        End Function

        Private Function System_ICloneable_Clone() As Object Implements System.ICloneable.Clone
            Return Clone()
        End Function

#End Region

    End Structure

    ''' <summary>
    ''' A Sides2 variable that is never set defaults to 0, which is TwoSided.
    ''' </summary>
    Public Enum Sides2
        TwoSided = 0
        OneSidedLower = 1
        N = 2
        OneSidedUpper = 3
    End Enum

    ''' <summary>
    ''' Numbering starts at 1, so a Correction variable left at its default value of 0 matches none
    ''' of the named members.
    ''' </summary>
    Public Enum Correction
        NoCorrection = 1
        N = 2
        Bonferroni = 3
        Holm = 4
    End Enum

    ''' <summary>
    ''' Unlike the structures above, this one is neither Serializable nor ICloneable. Values1 and
    ''' Values2 are arrays, which are reference types, so assigning one MeanComparison to another
    ''' shares the same arrays, and changes through either copy are seen by both.
    ''' </summary>
    Public Structure MeanComparison
        Dim TestDesign As SampleDesign
        Dim M1 As MeanType2
        Dim M2 As MeanType2
        Dim Values1() As Double
        Dim Values2() As Double
    End Structure

    ''' <summary>
    ''' An unset BoundaryType2 defaults to 0, which is Uniform.
    ''' </summary>
    Public Enum BoundaryType2
        Uniform = 0
        OBrienFleming = 1
        Pocock = 2
        Haybittle = 3
        Wang = 4
        Emerson = 5
        Kim = 6
        Hwang = 7
    End Enum

    ''' <summary>
    ''' An unset PowerTarget defaults to 0, which is Power.
    ''' </summary>
    Public Enum PowerTarget
        Power = 0
        N = 1
    End Enum

    ''' <summary>
    ''' An unset TTestVariant defaults to 0, which is Welch rather than Student.
    ''' </summary>
    Public Enum TTestVariant
        Welch = 0
        Student = 1
    End Enum
#End Region

End Module
