Option Explicit On
Imports PASS_2025.Enums

''' <summary>
''' Every type here is a Structure, so assignment copies the fields, but an array or Object field
''' still points at the same data in both copies. The types with a Clone method return copies whose
''' arrays are independent. Because the module is Friend, these Public structures cannot be reached
''' from outside the assembly.
''' </summary>
Partial Friend Module PowerTypes
#Region " Types definitions "
    ''' <summary>
    ''' Serializable only lets the runtime serializer write this structure if every field type can
    ''' be serialized too. That includes the nested arrays of Markov types.
    ''' </summary>
    <Serializable()>
    Public Structure MultipleEndpointVariableType
        Implements ICloneable

        Public N As Integer
        Public Mean1() As Double
        Public Mean2() As Double
        Public SD() As Double
        Public R() As Double

        ''' <summary>
        ''' Returns the copy boxed as Object. Callers unbox it with CType(x.Clone,
        ''' MultipleEndpointVariableType).
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim E As New MultipleEndpointVariableType

            ' Array Clone gives a new Double() with the same values, so later edits to the copy's
            ' elements do not reach the original. A Nothing array stays Nothing in the copy.
            If Me.Mean1 IsNot Nothing Then E.Mean1 = CType(Me.Mean1.Clone, Double())
            If Me.Mean2 IsNot Nothing Then E.Mean2 = CType(Me.Mean2.Clone, Double())
            If Me.SD IsNot Nothing Then E.SD = CType(Me.SD.Clone, Double())
            If Me.R IsNot Nothing Then E.R = CType(Me.R.Clone, Double())
            E.N = Me.N

            Return E

        End Function
    End Structure

    <Serializable()>
    Public Structure MarkovType
        Implements ICloneable

        Public D() As Double
        Public NumGroups As Integer
        Public NumIntervals As Integer
        Public NumStates As Integer
        Public NumSubTimes As Integer
        Public NumTimes As Integer
        Public Time() As MarkovIterType
        Public SubTime() As MarkovIterType
        Public TimeValue_Renamed As Double
        Public Haz1 As Double
        Public Haz2 As Double
        Public Loss1 As Double
        Public Loss2 As Double
        Public DropIn As Double
        Public NonCompliance As Double
        Public WtFlag As Integer

        ''' <summary>
        ''' Copies D, Time and SubTime into new arrays and copies the scalars. The count fields are
        ''' copied as they are and are not checked against the array lengths.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim M As New MarkovType

            ' When D is Nothing it stays Nothing, so the copy keeps the same "not set" state.
            If Me.D IsNot Nothing Then
                M.D = CType(Me.D.Clone, Double())
            End If

            M.NumGroups = Me.NumGroups
            M.NumIntervals = Me.NumIntervals
            M.NumStates = Me.NumStates
            M.NumSubTimes = Me.NumSubTimes
            M.NumTimes = Me.NumTimes

            ' Time is copied element by element. Array Clone on MarkovIterType() would copy each
            ' structure but leave its Group array shared with the original.
            If Me.Time IsNot Nothing Then

                ' For an empty array GetUpperBound(0) is -1. ReDim M.Time(-1) then makes an empty
                ' array and the loop does not run, so an empty source gives an empty copy rather
                ' than Nothing.
                Dim Hi As Integer = Me.Time.GetUpperBound(0)
                Dim i As Integer
                ' ReDim uses the same upper bound as the source. For example, Hi = 4 gives indexes
                ' 0 to 4, which is five elements, matching the source.
                ReDim M.Time(Hi)

                For i = 0 To Hi
                    M.Time(i) = CType(Me.Time(i).Clone, MarkovIterType)   '=================================================================== Modified Time on 2/3/2009
                Next

            End If

            ' SubTime follows the same rule as Time: Nothing stays Nothing, empty stays empty, and
            ' each element gets its own Group arrays.
            If Me.SubTime IsNot Nothing Then

                Dim Hi As Integer = Me.SubTime.GetUpperBound(0)
                Dim i As Integer
                ReDim M.SubTime(Hi)

                For i = 0 To Hi
                    M.SubTime(i) = CType(Me.SubTime(i).Clone, MarkovIterType)   '=================================================================== Modified Time on 2/3/2009
                Next

            End If

            ' Plain Double and Integer fields copy by assignment, so their order here does not
            ' matter.
            M.TimeValue_Renamed = Me.TimeValue_Renamed
            M.Haz1 = Me.Haz1
            M.Loss1 = Me.Loss1
            M.Haz2 = Me.Haz2
            M.NonCompliance = Me.NonCompliance
            M.DropIn = Me.DropIn
            M.Loss2 = Me.Loss2
            M.WtFlag = Me.WtFlag

            Return M

        End Function
    End Structure

    <Serializable()>
    Public Structure MarkovIterType
        Implements ICloneable

        Public Group() As MarkovGrpType
        Public Phi As Double
        Public Rho As Double
        Public Theta As Double
        Public Gamma As Double
        Public Neta As Double
        Public Tm As Integer
        Public Wt As Double

        Public Interval As Integer
        Public Seg As Integer

        ''' <summary>
        ''' Deep copy of one time point. It is called from MarkovType.Clone for every Time and
        ''' SubTime element.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim T As New MarkovIterType

            ' Each group is cloned separately because MarkovGrpType holds T0, T and OtherProbs
            ' arrays. Sharing them would let a change to one time point's copy change the original
            ' as well.
            If Me.Group IsNot Nothing Then

                Dim Hi As Integer = Me.Group.GetUpperBound(0)
                Dim i As Integer
                ' Same bound as the source. An empty Group gives an empty array and the loop is
                ' skipped.
                ReDim T.Group(Hi)

                For i = 0 To Hi
                    T.Group(i) = CType(Me.Group(i).Clone, MarkovGrpType)
                Next

            End If

            ' The scalars are copied after the arrays. Nothing depends on that order.
            T.Wt = Me.Wt
            T.Phi = Me.Phi
            T.Rho = Me.Rho
            T.Theta = Me.Theta
            T.Gamma = Me.Gamma
            T.Neta = Me.Neta
            T.Tm = Me.Tm
            T.Interval = Me.Interval
            T.Seg = Me.Seg

            Return T   '=================================================================== Modified Time on 2/3/2009

        End Function
    End Structure

    <Serializable()>
    Public Structure MarkovGrpType
        Implements ICloneable

        Public T0() As Double
        Public T(,) As Double

        Public Deaths As Double
        Public Censors As Double
        Public Active As Double
        Public AtRisks As Double
        Public Hazard As Double
        Public P As Double
        Public OtherProbs() As Double

        ''' <summary>
        ''' Copies each array into a new one and copies the scalars, so a cloned group shares no
        ''' storage with the source.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim M As New MarkovGrpType

            If Me.T0 IsNot Nothing Then
                M.T0 = CType(Me.T0.Clone, Double())
            End If

            ' Clone on a two-dimensional array keeps both dimensions. For example, a 3 by 4 source
            ' gives a new 3 by 4 array. The cast must name Double(,), because a cast to another
            ' rank or element type throws InvalidCastException.
            If Me.T IsNot Nothing Then
                M.T = CType(Me.T.Clone, Double(,))      '================================================= Modified Time 7/15/2015
            End If

            M.Deaths = Me.Deaths
            M.Censors = Me.Censors
            M.Active = Me.Active
            M.AtRisks = Me.AtRisks
            M.Hazard = Me.Hazard
            M.P = Me.P

            ' OtherProbs stays Nothing in the copy when it is Nothing in the source.
            If Me.OtherProbs IsNot Nothing Then

                M.OtherProbs = CType(Me.OtherProbs.Clone, Double())     '================================================= Modified Time 7/15/2015

            End If

            Return M

        End Function
    End Structure

    <Serializable()>
    Public Structure WinRatioStrataDetailType
        Implements ICloneable

        Public Alpha As Double
        Public AltHypo As Integer
        Public KpKw As Double
        Public Ptie As Double
        Public PctN1 As Double
        Public MaxSets As Integer
        Public N As Double
        Public NhK As Double
        Public NumStrata As Integer
        Public MultipleTreatmentSets As Integer
        Public Power As Double
        Public Sides As Double
        Public InAllocP As Integer
        Public InputSampleSize As Integer
        Public SolveFor As Integer
        Public InAllocN As Integer
        Public PowerTrial As Double
        Public BoundaryCheck As Integer

        Public SampleAllocVector() As Double
        Public vNh() As Double
        Public vN1() As Double
        Public vN2() As Double
        Public vSC() As Double
        Public vPW() As Double
        Public vPL() As Double
        Public vWR() As Double
        Public vWt() As Double

        Public SetId() As Double
        Public ARatio() As Double
        Public MultSet() As Double
        Public NCalc() As Double
        Public NStrata() As Integer
        Public Nh() As Double
        Public N1() As Double
        Public N2() As Double
        Public NiSet() As Integer
        Public Pcnt() As Double
        Public PcntSet() As Double
        Public PowerCalc() As Double
        Public PSet() As Double
        Public P() As Double
        Public SDi() As Double
        Public HRi() As Double
        Public Gcnt() As Integer
        Public FirstStrataInSet() As Integer
        Public SetLab() As String

        ''' <summary>
        ''' The scalars are copied first, then each array that is set is copied into a new array.
        ''' Arrays that are Nothing stay Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim M As New WinRatioStrataDetailType

            M.Alpha = Me.Alpha
            M.PctN1 = Me.PctN1

            M.NumStrata = Me.NumStrata
            M.MaxSets = Me.MaxSets
            M.AltHypo = Me.AltHypo
            M.NhK = Me.NhK
            M.KpKw = Me.KpKw
            M.Ptie = Me.Ptie
            M.N = Me.N
            M.MultipleTreatmentSets = Me.MultipleTreatmentSets
            M.InAllocN = Me.InAllocN
            M.InAllocP = Me.InAllocP
            M.InputSampleSize = Me.InputSampleSize
            M.PowerTrial = Me.PowerTrial
            M.Power = Me.Power
            M.SolveFor = Me.SolveFor
            M.BoundaryCheck = Me.BoundaryCheck
            M.Sides = Me.Sides

            ' Each array is tested separately because any of them may be unset. Calling Clone on a
            ' Nothing array would throw NullReferenceException.
            If Me.SampleAllocVector IsNot Nothing Then M.SampleAllocVector = CType(Me.SampleAllocVector.Clone, Double())
            If Me.vNh IsNot Nothing Then M.vNh = CType(Me.vNh.Clone, Double())
            If Me.vN1 IsNot Nothing Then M.vN1 = CType(Me.vN1.Clone, Double())
            If Me.vN2 IsNot Nothing Then M.vN2 = CType(Me.vN2.Clone, Double())
            If Me.vSC IsNot Nothing Then M.vSC = CType(Me.vSC.Clone, Double())
            If Me.vPW IsNot Nothing Then M.vPW = CType(Me.vPW.Clone, Double())
            If Me.vPL IsNot Nothing Then M.vPL = CType(Me.vPL.Clone, Double())
            If Me.vWR IsNot Nothing Then M.vWR = CType(Me.vWR.Clone, Double())
            If Me.vWt IsNot Nothing Then M.vWt = CType(Me.vWt.Clone, Double())

            If Me.SetId IsNot Nothing Then M.SetId = CType(Me.SetId.Clone, Double())
            If Me.SDi IsNot Nothing Then M.SDi = CType(Me.SDi.Clone, Double())
            If Me.HRi IsNot Nothing Then M.HRi = CType(Me.HRi.Clone, Double())
            If Me.ARatio IsNot Nothing Then M.ARatio = CType(Me.ARatio.Clone, Double())

            If Me.MultSet IsNot Nothing Then M.MultSet = CType(Me.MultSet.Clone, Double())
            If Me.NCalc IsNot Nothing Then M.NCalc = CType(Me.NCalc.Clone, Double())
            ' Integer arrays must be cast to Integer(). Casting to Double() would throw
            ' InvalidCastException, because array Clone keeps the element type.
            If Me.NStrata IsNot Nothing Then M.NStrata = CType(Me.NStrata.Clone, Integer())
            If Me.Nh IsNot Nothing Then M.Nh = CType(Me.Nh.Clone, Double())
            If Me.N1 IsNot Nothing Then M.N1 = CType(Me.N1.Clone, Double())
            If Me.N2 IsNot Nothing Then M.N2 = CType(Me.N2.Clone, Double())
            If Me.NiSet IsNot Nothing Then M.NiSet = CType(Me.NiSet.Clone, Integer())
            If Me.Pcnt IsNot Nothing Then M.Pcnt = CType(Me.Pcnt.Clone, Double())
            If Me.PcntSet IsNot Nothing Then M.PcntSet = CType(Me.PcntSet.Clone, Double())
            If Me.PowerCalc IsNot Nothing Then M.PowerCalc = CType(Me.PowerCalc.Clone, Double())
            If Me.PSet IsNot Nothing Then M.PSet = CType(Me.PSet.Clone, Double())
            If Me.Gcnt IsNot Nothing Then M.Gcnt = CType(Me.Gcnt.Clone, Integer())
            If Me.P IsNot Nothing Then M.P = CType(Me.P.Clone, Double())
            ' Clone on String() copies the references. Strings cannot be changed in place, so the
            ' copy still behaves independently unless an element is replaced.
            If Me.SetLab IsNot Nothing Then M.SetLab = CType(Me.SetLab.Clone, String())
            If Me.FirstStrataInSet IsNot Nothing Then M.FirstStrataInSet = CType(Me.FirstStrataInSet.Clone, Integer())

            Return M

        End Function

    End Structure

    <Serializable()>
    Public Structure MCcntlPropDetailType
        Implements ICloneable

        Public AdjAlpha As Double
        Public Alpha As Double
        Public AltHypo As Integer
        Public COV As Double
        Public HR0 As Double
        Public Delta As Double
        Public DU As Double
        Public DL As Double
        Public ICC As Double
        Public InputPower As Integer
        Public InputSampleSize As Integer
        Public KTot As Double
        Public KBase As Double
        Public M As Double
        Public MaxSets As Integer
        Public MultipleTreatmentSets As Integer
        Public N As Double
        Public NBase As Double
        Public NIM As Double
        Public Nsearch As Integer
        Public NumGroups As Integer
        Public ORR0 As Double
        Public P0 As Double
        Public Pev As Double
        Public Power As Double
        Public R0 As Double
        Public Sides As Double
        Public SolveFor As Integer
        Public SD As Double
        Public UsedAnM As Integer
        Public UsedAPev As Integer
        Public VE0 As Double
        Public ARatio() As Double
        Public DEi() As Double
        Public Ei() As Double
        Public FirstGrpInSet() As Integer
        Public Gcnt() As Integer
        Public HRi() As Double
        Public HRSet() As Double
        Public Ki() As Double
        Public KiSet() As Integer
        Public Mi() As Double
        Public MSet() As Double
        Public MultSet() As Double
        Public NCalc() As Double
        Public NGroups() As Integer
        Public Ni() As Double
        Public NSi() As Double
        Public Nc() As Double
        Public NiSet() As Integer
        Public Pcnt() As Double
        Public PcntSet() As Double
        Public PowerCalc() As Double
        Public PSet() As Double
        Public PevSet() As Double
        Public Pevi() As Double
        Public P() As Double
        Public Ratio() As Double
        Public SDset() As Double
        Public SDi() As Double
        Public SetLab() As String
        Public VEi() As Double

        ''' <summary>
        ''' The scalars are copied by assignment. Then each set array is copied into a new array,
        ''' and Nothing arrays are left as Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim Cu As New MCcntlPropDetailType

            Cu.Alpha = Me.Alpha
            Cu.AltHypo = Me.AltHypo
            Cu.COV = Me.COV
            Cu.HR0 = Me.HR0
            Cu.Delta = Me.Delta
            Cu.DU = Me.DU
            Cu.DL = Me.DL
            Cu.ICC = Me.ICC
            Cu.InputPower = Me.InputPower
            Cu.InputSampleSize = Me.InputSampleSize
            Cu.KTot = Me.KTot
            Cu.KBase = Me.KBase
            Cu.M = Me.M
            Cu.MaxSets = Me.MaxSets
            Cu.MultipleTreatmentSets = Me.MultipleTreatmentSets
            Cu.N = Me.N
            Cu.NBase = Me.NBase
            Cu.NIM = Me.NIM
            Cu.Nsearch = Me.Nsearch
            Cu.NumGroups = Me.NumGroups
            Cu.ORR0 = Me.ORR0
            Cu.AdjAlpha = Me.AdjAlpha
            Cu.P0 = Me.P0
            Cu.Pev = Me.Pev
            Cu.Power = Me.Power
            Cu.R0 = Me.R0
            Cu.Sides = Me.Sides
            Cu.SolveFor = Me.SolveFor
            Cu.SD = Me.SD
            Cu.UsedAnM = Me.UsedAnM
            Cu.UsedAPev = Me.UsedAPev
            Cu.VE0 = Me.VE0

            ' Each array is checked before it is copied, because a procedure may leave any of them
            ' unset. Clone on Nothing would throw.
            If Me.DEi IsNot Nothing Then Cu.DEi = CType(Me.DEi.Clone, Double())
            If Me.Ei IsNot Nothing Then Cu.Ei = CType(Me.Ei.Clone, Double())
            If Me.MSet IsNot Nothing Then Cu.MSet = CType(Me.MSet.Clone, Double())
            ' KiSet, NGroups, NiSet, Gcnt and FirstGrpInSet are Integer arrays, so each cast must
            ' name Integer().
            If Me.KiSet IsNot Nothing Then Cu.KiSet = CType(Me.KiSet.Clone, Integer())
            If Me.SDi IsNot Nothing Then Cu.SDi = CType(Me.SDi.Clone, Double())
            If Me.SDset IsNot Nothing Then Cu.SDset = CType(Me.SDset.Clone, Double())
            If Me.ARatio IsNot Nothing Then Cu.ARatio = CType(Me.ARatio.Clone, Double())

            If Me.MultSet IsNot Nothing Then Cu.MultSet = CType(Me.MultSet.Clone, Double())
            If Me.NCalc IsNot Nothing Then Cu.NCalc = CType(Me.NCalc.Clone, Double())
            If Me.NGroups IsNot Nothing Then Cu.NGroups = CType(Me.NGroups.Clone, Integer())
            If Me.Mi IsNot Nothing Then Cu.Mi = CType(Me.Mi.Clone, Double())
            If Me.Ki IsNot Nothing Then Cu.Ki = CType(Me.Ki.Clone, Double())
            If Me.Ni IsNot Nothing Then Cu.Ni = CType(Me.Ni.Clone, Double())
            If Me.NSi IsNot Nothing Then Cu.NSi = CType(Me.NSi.Clone, Double())
            If Me.Nc IsNot Nothing Then Cu.Nc = CType(Me.Nc.Clone, Double())
            If Me.NiSet IsNot Nothing Then Cu.NiSet = CType(Me.NiSet.Clone, Integer())
            If Me.Pcnt IsNot Nothing Then Cu.Pcnt = CType(Me.Pcnt.Clone, Double())
            If Me.PcntSet IsNot Nothing Then Cu.PcntSet = CType(Me.PcntSet.Clone, Double())
            If Me.PowerCalc IsNot Nothing Then Cu.PowerCalc = CType(Me.PowerCalc.Clone, Double())
            If Me.PSet IsNot Nothing Then Cu.PSet = CType(Me.PSet.Clone, Double())
            If Me.Gcnt IsNot Nothing Then Cu.Gcnt = CType(Me.Gcnt.Clone, Integer())
            If Me.P IsNot Nothing Then Cu.P = CType(Me.P.Clone, Double())
            ' The String() copy shares the string elements. Strings are immutable, so editing the
            ' copy means replacing elements, which leaves the source unchanged.
            If Me.SetLab IsNot Nothing Then Cu.SetLab = CType(Me.SetLab.Clone, String())
            If Me.FirstGrpInSet IsNot Nothing Then Cu.FirstGrpInSet = CType(Me.FirstGrpInSet.Clone, Integer())
            If Me.PevSet IsNot Nothing Then Cu.PevSet = CType(Me.PevSet.Clone, Double())
            If Me.Pevi IsNot Nothing Then Cu.Pevi = CType(Me.Pevi.Clone, Double())
            If Me.VEi IsNot Nothing Then Cu.VEi = CType(Me.VEi.Clone, Double())
            If Me.Ratio IsNot Nothing Then Cu.Ratio = CType(Me.Ratio.Clone, Double())
            If Me.HRi IsNot Nothing Then Cu.HRi = CType(Me.HRi.Clone, Double())
            If Me.HRSet IsNot Nothing Then Cu.HRSet = CType(Me.HRSet.Clone, Double())

            Return Cu
        End Function

    End Structure

    <Serializable()>
    Public Structure MALoopParmsType
        Public Lower As Double
        Public Upper As Double
        Public iter As Integer
        Public Finish As Integer
        Public LogicType As Integer

        Public ParmDbl As Double
        Public Old1 As Double
        Public Old2 As Double

        Public MinPower As Double
        Public TrialNt As Double

        ''' <summary>
        ''' Resets the loop bounds, the iteration counter, the finish flag, the logic type, both
        ''' previous values and the trial value. ParmDbl and MinPower are left as they are. It
        ''' changes Me, so calling it on a temporary copy, such as a value returned by a function or
        ''' property, resets only that copy.
        ''' </summary>
        Public Sub RestoreLoopState()
            ' Lower, Old1, Old2 and TrialNt are read from ConstantTable2 at the moment of the
            ' call. Those values must therefore be set before the reset.
            Me.Lower = ConstantTable2.ConstantKeyValue(8)
            ' The counter and the finish flag both restart at zero, so a loop that was reset runs
            ' as if from its first pass.
            Me.iter = 0
            Me.Finish = 0
            Me.LogicType = 2
            ' Upper is taken from GlobalState at call time. Changing that value later does not
            ' move the bound of a loop that has already been reset.
            Me.Upper = GlobalState.SampleSizeCeiling
            ' Old1 and Old2 both start from the same table entry.
            Me.Old1 = ConstantTable2.ConstantKeyValue(9)
            Me.Old2 = ConstantTable2.ConstantKeyValue(9)
            Me.TrialNt = ConstantTable2.ConstantKeyValue(5)

        End Sub

    End Structure

    <Serializable()>
    Public Structure FlemingMultiStageType
        Implements ICloneable

        Public ASN_P0 As Double
        Public ASN_P1 As Double
        Public P0 As Double
        Public P1 As Double
        Public N As Double
        Public Ni() As Double
        Public NMult() As Double
        Public NPcnt() As Double
        Public Alpha As Double
        Public Power As Double
        Public ActualAlpha As Double
        Public ActualPower As Double
        Public Ag() As Integer
        Public Rg() As Integer
        Public CalcCheck As Integer

#Region "Clone"

        ''' <summary>
        ''' Copies the scalars by assignment and the arrays into new arrays. Arrays that are Nothing
        ''' stay Nothing.
        ''' </summary>
        Public Function Clone() As Object Implements ICloneable.Clone
            Dim F As New FlemingMultiStageType
            F.ASN_P0 = Me.ASN_P0
            F.ASN_P1 = Me.ASN_P1
            F.Power = Me.Power
            F.P0 = Me.P0
            F.P1 = Me.P1
            F.N = Me.N
            F.ActualPower = Me.ActualPower
            F.ActualAlpha = Me.ActualAlpha
            F.Alpha = Me.Alpha
            F.CalcCheck = Me.CalcCheck

            If Me.Ni IsNot Nothing Then F.Ni = CType(Me.Ni.Clone, Double())
            If Me.NMult IsNot Nothing Then F.NMult = CType(Me.NMult.Clone, Double())
            If Me.NPcnt IsNot Nothing Then F.NPcnt = CType(Me.NPcnt.Clone, Double())
            ' Ag and Rg are Integer arrays, so they are cast to Integer() rather than Double().
            If Me.Ag IsNot Nothing Then F.Ag = CType(Me.Ag.Clone, Integer())
            If Me.Rg IsNot Nothing Then F.Rg = CType(Me.Rg.Clone, Integer())

            Return F
        End Function

#End Region

    End Structure

    <Serializable()>
    Public Structure SurvivalHazardType
        Implements ICloneable
        '--- access of this structure to be limited to class and friends
        Public StartTime As Double
        Public SurvTime As Double
        Public Event1Censor0 As Integer
        Public HasStarted As Integer
        Public IsPatient As Integer

        ''' <summary>
        ''' This is a Friend method that implements ICloneable.Clone. From outside the assembly it
        ''' can only be called through an ICloneable reference, which boxes the structure first.
        ''' </summary>
        Friend Function Clone() As Object Implements ICloneable.Clone
            Dim S As New SurvivalHazardType
            S.StartTime = Me.StartTime
            S.SurvTime = Me.SurvTime
            S.IsPatient = Me.IsPatient
            S.HasStarted = Me.HasStarted
            S.Event1Censor0 = Me.Event1Censor0

            Return S
        End Function

    End Structure

    <Serializable()>
    Public Structure AgeIntervalType
        '--- access of this structure to be limited to class and friends
        Public iSet As Integer
        Public jInt As Integer
        Public MInts As Integer
        Public PropExpo As Double
        Public ASRI As Double '--- as read in
        Public IntLength As Double
        Public First As Integer
        Public N As Double
        Public Pj As Double
        Public Rhoj As Double
        Public Rj As Double
        Public PIj As Double
        Public Vj As Double
        Public Ej As Double
        Public IntOK As Integer
        Public RjRho1mRj As Double
        Public RjRho As Double
    End Structure

    <Serializable()>
    Public Structure AnderGillDType
        Public AccType As Integer

        Public AltHypo As Integer
        Public Alpha As Double
        Public Atom As Double

        Public Beta As Double
        Public BetaTrial As Double
        Public Delta As Double

        Public Finish As Integer
        Public iter As Integer
        Public Lower As Double
        Public MaxIters As Double

        Public LogicType As Integer

        Public N As Double
        Public K As Double
        Public N0 As Double
        Public N1 As Double
        Public N2 As Double
        Public Old1 As Double
        Public Old2 As Double

        Public P0 As Double
        Public P1 As Double
        Public PhisEqual As Integer
        Public Phi1 As Double
        Public Phi2 As Double
        Public Psi As Double

        Public ParmDbl As Double
        Public Power As Double
        Public PowerTrial As Double

        Public Sides As Integer
        Public SearchLower As Integer
        Public SolveFor As Integer

        Public T As Double
        Public Ta As Double
        Public Tf As Double
        Public Theta0 As Double
        Public ThetaL As Double
        Public ThetaU As Double
        Public Theta1 As Double
        Public Upper As Double
        Public UseR As Integer
    End Structure

    <Serializable()>
    Public Structure AnderGillType
        Public AlphaStr As String
        Public AltHypo As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalDelta As Integer
        Public DecimalTheta As Integer
        Public DecimalK As Integer

        Public DecimalV As Integer      'decimal to display V parm with

        Public DecimalPsi As Integer    'decimal to display psi with
        Public DecimalR As Integer      'decimal to display R with

        Public DecimalN As Integer      'decimal to display total sample size with
        Public DecimalRa As Integer
        Public DecimalTime As Integer
        Public DecimalNRatio As Integer     'decimal to display sample size ratio with
        Public DecimalPercent1 As Integer
        Public DecimalPlotN As Integer
        Public DecimalPlotNRatio As Integer
        Public DecimalPlotPercent1 As Integer

        'could use DecimalPower for plot too, but depending on attainable sample
        'size, a finer granularity may be necessary to display desired power
        Public DecimalPlotPower As Integer

        Public DecimalPlotAlpha As Integer
        Public DecimalPlotDelta As Integer
        Public DecimalPlotTheta As Integer
        Public DecimalPlotTime As Integer
        Public DecimalPlotK As Integer

        Public DecimalPlotV As Integer

        Public DecimalPlotPsi As Integer
        Public DecimalPlotR As Integer

        Public DeltaStr As String
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public KStr As String
        Public N1_NStr As String
        Public N2_R_PercN1Str As String
        Public NStr As String
        Public Phi1Str As String
        Public Phi2Str As String
        Public PhisEqual As Integer
        Public PowerStr As String
        Public PsiStr As String
        Public RptActive() As Integer
        Public SampleSizeType As Integer
        Public SearchLower As Integer
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Sides As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TaStr As String
        Public TfStr As String
        Public ThetaLStr As String
        Public ThetaUStr As String
        Public Theta0Str As String
        Public Theta1Str As String
        ''' <summary>
        ''' UseR uses the _UseRType enumeration here, while several other types store UseR as a
        ''' plain Integer.
        ''' </summary>
        Public UseR As _UseRType
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure BayesianType
        Public Alpha As Double
        Public AB As Double     'Alpha*Beta
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double   'really gets Prop2 in ROUTINES
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public DecimalMeans As Integer
        Public DecimalRptProbs As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalRatio As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public AlphaB As Double
        Public BetaB As Double
        Public AlphaF As Double
        Public BetaF As Double
        Public Theta As Double
        Public P1 As Double
        Public P2 As Double
        Public N As Double  'really gets N1 in ROUTINES
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType
        Public Power As Double
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowReports As Integer
        Public ShowRef As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer
    End Structure

    <Serializable()>
    Public Structure BlandAltmanType
        Public DeltaOrP1 As Integer ' 1=Delta, 2=P1
        Public C As PassStructures.PassChartType
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public Alpha As Double
        Public LoAP As Double 'pwr+alpha
        Public CP0 As Double
        Public CP1 As Double
        Public CLLoA As Double
        Public CLCI As Double
        Public Mu As Double
        Public N As Double
        Public Delta As Double
        Public D As Double
        Public SD As Double
        Public Gam As Double
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowReports As Integer
        Public ShowRef As Integer
        Public SolveFor As Integer
        Public Statement As Integer
    End Structure

    <Serializable()>
    Public Structure BridgingSenseDetailType
        Public DL As Double
        Public Rm As Double
        Public Rs As Double
        Public Iter As Integer
    End Structure

    <Serializable()>
    Public Structure BridgingSenseType
        Public RmStr As String
        Public RsStr As String

        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer

        Public Statement As Integer

        Public RptNumber As Integer

        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer
        Public DecimalTime As Integer
        Public DecimalBound As Integer
        Public DecimalInfo As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
        ''' <summary>
        ''' J is a five-dimensional array of IndexHolder. All five indexes are needed to reach one
        ''' element.
        ''' </summary>
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public RptActive() As Integer
        Public NumRptColumns As Integer

    End Structure

    <Serializable()>
    Public Structure CIOnePropType
        Public Sim1 As PassStructures.ChildCount
        Public SType As Integer
        Public Mean1Str As String
        Public Mean2Str As String
        Public Sigma1str As String
        Public Sigma2str As String
        Public UseR As Integer
        Public TestType As Integer
        Public TestName0 As String
        Public TestName1 As String
        Public TestName As String
        Public PrevStr As String

        'missing data details
        Public HighMeans As Integer
        Public CC As Integer
        Public CC1 As Integer

        Public SearchType As Integer
        Public WidthStr As String
        Public BEHStr As String
        Public BALstr As String  'used to contain target bound for information calc's
        Public APstr As String
        Public PctileStr As String
        Public SDStr As String
        Public P0Str As String
        Public PrecStr As String
        Public PrecProbStr As String
        Public SDSource As Integer
        Public SDSS As Double
        Public Sides As Double
        Public NumInt As Integer

        'These members are used along with Atom3
        'to keep a list of repeated parameters within a routine.
        Public Atom As Double
        Public Pstr As String
        Public P1Str As String

        'One-Sample Logistic Regression Detail
        Public RSquaredstr As String
        Public PopN As Double
        Public B0 As Double

        'One-Sample T Detail
        Public DiffStr As String

        'Paired T Detail
        Public SXstr As String
        Public SYstr As String

        'One-Sample Z Detail
        Public Method As Integer
        Public AlphaStr As String
        Public BetaStr As String
        Public Nstr As String
        Public N1Str As String
        Public N2Str As String
        Public Dropout As ArrayHelpers.DropoutType
        Public SigmasKnown As Integer
        Public SigmasEqual As Integer
        Public NsEqual As Integer
        Public AltHypo As Integer
        Public Nonparm As Integer
        Public SolveFor As Integer
        Public SolveType As Integer 'target N or M

        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer

        Public Statement As Integer

        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer
        Public DecimalTime As Integer
        Public DecimalBound As Integer
        Public DecimalInfo As Integer
        Public RptActive() As Integer

        Public J(,,,,) As SampleSizeCalc.IndexHolder
        ''' <summary>
        ''' NumRptColumns is stored separately from RptActive. Nothing in this type ties the two
        ''' together.
        ''' </summary>
        Public NumRptColumns As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure CI_CpType
        Public CpStr As String
        Public TestType As Integer
        Public WidthStr As String
        Public CCStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public AltHypo As Integer
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer
        Public DecimalTime As Integer
        Public DecimalBound As Integer
        Public DecimalInfo As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure CI_ExponentialType
        Public MeanStr As String
        Public PropEventStr As String
        Public PctileStr As String
        Public TimeStr As String
        Public TestType As Integer
        Public WidthStr As String
        Public HzRtStr As String
        Public PercentCensor As Double
        Public CCStr As String
        Public EventsStr As String
        Public AltHypo As Integer
        Public SolveFor As Integer
        Public SolveType As Integer 'sample size or events
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer
        Public RptNumber As Integer
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer
        Public DecimalTime As Integer
        Public DecimalBound As Integer
        Public DecimalInfo As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public RptActive() As Integer
        Public NumRptColumns As Integer

    End Structure

    <Serializable()>
    Public Structure CI_WeibullShapeType
        Public Events As Double
        Public N As Double
        Public CL As Double
        Public CC As Double
        Public HalfWidth As Double
        Public Width As Double   'need because HalfWidth will equal zero in sample case
        Public WidthTrial As Double

        Public PropCensored As Double   'not used in PASS code,
        Public Old1 As Double
        Public Old2 As Double
        Public Finish As Integer

        Public Iter As Integer
        'variables for Reporting Detail
        Public C22 As Double

    End Structure

    <Serializable()>
    Public Structure CRCountDetailType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public CSAve As Double
        Public CSCV As Double
        Public D As Double
        Public D0 As Double
        Public D1 As Double
        Public Finish As Integer
        Public iter As Integer
        Public J As Integer
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public K As Double
        Public K1 As Double
        Public K2 As Double
        Public KK2 As Double
        Public L1 As Double
        Public L10 As Double
        Public L11 As Double
        Public L2 As Double
        Public L1orD As Double
        Public L1orDFlag As Integer
        Public MM2 As Double
        Public NumClusters As Integer
        Public Old1 As Double
        Public Old2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public R0 As Double
        Public R1 As Double
        Public Rho As Double
        Public RVal As Double
        Public VE0 As Double
        Public VE1 As Double
    End Structure

    <Serializable()>
    Public Structure CRCountType
        Public NumTests As Integer


        'In Multiple Proportions we needed to keep a list of all tests
        'that have the same parameter set.  We used an array of structures,
        'called Prop1Type above, to hold all the independent
        'variables for each test.  That way we could simply call a test
        'with a variable of Prop1Type, so we did not have to update many
        'different variables when computing power for each test.  We have
        'adopted that structure for multi-group sample size procedures.
        Public T() As Prop1TestType

        Public AlphaStr As String
        Public BetaStr As String


        Public K1str As String
        Public K2str As String
        Public L1orDStr As String
        Public L11orD1Str As String
        Public L10orD0Str As String
        Public L2Str As String
        Public CSAveStr As String
        Public CSCVStr As String
        Public ICCstr As String

        Public Alpha As Double
        ''' <summary>
        ''' AltHypo, AltHypo2 and AltHypoDirection use enumeration types, while most other types
        ''' here store AltHypo as an Integer.
        ''' </summary>
        Public AltHypo As _AltHypo
        Public AltHypo2 As _AltHypo2
        Public AltHypoDirection As _AltHypoDirection2
        Public Beta As Double
        Public C As PassStructures.PassChartType


        'these are for "numeric" reports
        Public CC As Integer        'continuity correction; yes = 1, no = 0
        Public CC1 As Integer       '=CC for test 1, used to identify 1st CIR test (Wald=0, cc=1)
        Public ComputeAllTests As Integer
        Public DecimalNMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer     'decimals to display sample sizes with
        Public DecimalRptProbs As Integer
        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalRatio As Integer  'decimals to display ratio with
        Public DecimalM As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalOther As Integer  'decimals to display other things with
        Public DecimalN As Integer      'decimal to display total sample size with
        Public DecimalRho As Integer    'decimals to display ICC with
        Public DecimalR As Integer      'decimals to display CCNS correction with
        Public DecimalDelta As Integer      'decimals to display Delta with
        Public DecimalSigma As Integer  'decimals to display Sigma & Var w/
        Public DecimalK As Integer  'Decimal for K1 or K2

        Public DecimalNSD As Integer
        Public DecimalNCV As Integer
        Public DecimalPctN As Integer

        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotProps As Integer
        Public DecimalPlotDiff As Integer
        Public DecimalPlotD_R_OR As Integer     'to display D, R or odds-ratio plot values with
        Public DecimalPlotRatio As Integer      'to display R:R in plot values with
        Public DecimalPlotOddsRatio As Integer  'decimals to display OR in plot values with
        Public DecimalPlotM As Integer
        Public DecimalPlotK As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotPercent1 As Integer
        Public DecimalPlotOther As Integer

        Public EqualNs As Integer
        Public F2 As Double
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public Hypostr0 As String
        Public K2isNumber As Integer
        Public Lambda As Double

        'this is used to distinguish L1 = L10 from L1 = D, and to determine
        'the appropriate variance forumla to use for test 5
        Public L1orDFlag As Integer

        Public N As Double
        Public Dropout As ArrayHelpers.DropoutType
        Public NumDF As Double
        Public NumStrata As Integer
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType
        Public Power As Double

        'this is used to specify whether power or VM limits are being solved for
        Public PowerVMflag As Integer
        Public PropTypeLabel As String

        'and what search technique is being used
        Public Search As Integer
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public ShowPowerAlphaReport As Integer
        Public SolveFor As Integer  'power, sample size, pr1, prop2, or R2
        Public Statement As Integer
        Public TestType As Integer  '1 or 2 sided tests
        Public UseR As Integer
        Public WhichTest As Integer ' which of the five possible tests are being used
    End Structure

    <Serializable()>
    Public Structure CRERType
        Public ActAlpha As Double
        Public Active As Integer
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer '=CC for test 1, used to identify 1st CIR test (Wald=0, CC=1)
        Public Cov1Str As String
        Public Cov2Str As String
        Public S1Str As String
        Public S2Str As String

        Public DecimalNs As Integer     'decimals to display sample sizes with
        Public DecimalPower As Integer      'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalLambda As Integer     'decimals to display ratio with
        Public DecimalRatio As Integer  'decimals to display ratio with
        Public DecimalCOV As Integer    'decimals to display K-S range with
        Public DecimalM As Integer
        Public Df1 As Double
        Public Df2 As Double
        Public L1Str As String
        Public Grouping As Integer
        Public HortAxis As Integer
        Public KiStr As String
        Public MiStr As String
        Public N As Double
        Public Name As String
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType

        ' this is used to differentiate between tests for proportions, ORs, risk diff and risk ratio
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public PowerStr As String

        Public DiffStr As String
        Public RatioStr As String

        ' this is used to differentiate between rate and person-time studies
        Public RateType As Integer
        Public Search As Integer
        Public ShortName As String
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public L2Str As String
        Public SolveFor As Integer
        Public Statement As Integer
    End Structure

    <Serializable()>
    Public Structure CREvRtType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public CVM As Double
        Public Cov1 As Double
        Public Cov2 As Double
        Public CCov2 As Double
        Public SD1 As Double
        Public SD2 As Double
        Public Diff As Double
        Public L1 As Double
        Public L2 As Double
        Public K As Double
        Public Ki As Double
        Public KK2 As Double
        Public MM2 As Double
        Public M As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public Power As Double
        Public PowerTrial As Double

        'this is used to differentiate between rate and person-time studies
        Public RateType As Integer
        Public Ratio As Double
    End Structure

    <Serializable()>
    Public Structure CRM2Type
        Public ActAlpha As Double
        Public Active As Integer    'translates if specific test is used to calculate alpha
        Public Allocation As Integer
        Public AllocationStr As String
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer '=CC for test 1, used to identify 1st CIR test (Wald=0,
        'CC=1)

        Public ClusTorC As Integer
        Public ComputeAllTests As Integer
        Public COVStr As String
        Public CV2Str As String
        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer     'decimals to display sample sizes with
        Public DecimalRptProbs As Integer

        Public DecimalCL As Integer
        Public DecimalHW As Integer
        Public DecimalK As Integer  'Decimal for K1 or K2
        Public DecimalPower As Integer      'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalDelta As Integer  'decimals to display Delta with
        Public DecimalRho As Integer        'decimals to display ICC with
        Public DecimalSigma As Integer  'decimals to display Sigma & Var w/
        Public DecimalP As Integer
        Public DecimalCOV As Integer
        Public DecimalS1S2 As Integer
        'decimals to display HR with
        Public DecimalHR As Integer
        Public DecimalM As Integer
        Public DecimalTheta As Integer  'decimals to display Theta with
        Public DecimalRatio As Integer  'decimals to display ratio with

        'decimals to display power plot points with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer

        'decimals to display range of K-S range plot points with
        Public DecimalPlotCOV As Integer
        Public DecimalPlotDelta As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotSigma As Integer
        ' decimals to display HR range of points in plot
        Public DecimalPlotHR As Integer
        Public DecimalPlotS1S2 As Integer
        Public DecimalPlotM As Integer

        Public Df1 As Double
        Public Df2 As Double
        Public DeltaStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public ELStr As String
        Public EUStr As String
        Public Epsilonstr As String
        Public EqualNs As Integer
        Public Grouping As Integer
        Public H0Str As String
        Public H0UStr As String
        Public H0LStr As String
        Public H1Str As String

        Public HighMeans As Integer 'HightMeans=1 if High means<LowMeans, 0 if not

        Public HortAxis As Integer
        Public HRStr As String

        ' Type for Hazard Ratios: 1 for interval, 0 for point estimate
        Public HType As Integer
        Public Hypostr As String
        Public InSolveFor As Integer   'target is and CV or COV
        Public K1Str As String
        Public K2Str As String
        Public Lambda As Double
        Public LimitsEqual As Integer 'Used for calculation of survival rates

        Public M1Str As String
        Public M2Str As String

        Public N As Double
        Public Name As String
        Public N1Str As String
        Public N2Str As String
        Public NStr As String
        Public NIMstr As String
        Public NumDF As Double
        Public NumStrata As Integer
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType

        ' this is used to differentiate between Mean, Variance, COV, S1S2Survival,
        'HazardRatio and Sigma tests
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public PowerStr As String
        Public Prop1str As String
        Public Prop2str As String
        Public PCstr As String
        Public RStr As String
        Public RhoStr As String
        Public Search As Integer
        Public ShortName As String
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public ShowR As Integer         'variable indicating whether to print equivalence limits
        Public SigmasKnown As Integer
        Public SigmasEqual As Integer
        Public SigmaStr As String
        Public SolveFor As Integer  'power, sample size, or minimum true difference
        Public SolveForStr As String
        Public Statement As Integer
        Public SurvType As Integer 'S1-S2 vs Logistic Hazard Ratio
        Public S1Str As String 's1 or hr depending on surv type.  959
        Public S2Str As String 's2 only used in LogHazard
        Public SampleSizeType As Integer
        Public TestType As Integer
        Public TestName0 As String
        Public TestName1 As String
        Public ThetaStr As String
    End Structure

    <Serializable()>
    Public Structure CRMatchPairDetailType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public Delta As Double
        Public InSolveFor As Integer
        Public K As Double
        Public LsEqual As Integer      'flag is L1=L2
        Public L1 As Double
        Public L2 As Double
        Public M As Double
        Public MatchType As Integer
        Public N As Double
        Public Od As Double
        Public P1 As Double
        Public P1Type As Integer
        Public P2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Rho1 As Double
        Public Rho2 As Double
        Public Rho3 As Double
        Public SD As Double
        Public S1 As Double
        Public S2 As Double
        Public SolveFor As Integer
        Public T1 As Double
        Public T2 As Double
        Public Tau1 As Double
        Public Tau2 As Double
        Public Tau3 As Double
        Public ZAlpha As Double
    End Structure

    <Serializable()>
    Public Structure CRMatchPairType
        Public MatchType As Integer
        Public InSolveFor As Integer
        Public SolveFor As Integer
        Public SolveForStr As String

        Public LsEqual As Integer

        Public P1Type As Integer
        Public PwStr As String
        Public AlStr As String
        Public KKStr As String
        Public MMStr As String
        Public L1Str As String
        Public L2Str As String
        Public DLStr As String     'Delta in strings
        Public SDStr As String

        'for Single Rate results
        Public R1Str As String
        Public R2Str As String
        Public R3Str As String

        'for exposure time
        Public T1Str As String
        Public T2Str As String
        Public T3Str As String

        Public P1Str As String
        Public P2Str As String

        'for match pair in crossovers
        Public DecimalPw As Integer
        Public DecimalAl As Integer
        Public DecimalKK As Integer
        Public DecimalMM As Integer
        Public DecimalLs As Integer
        Public DecimalDl As Integer
        Public DecimalP1 As Integer
        Public DecimalP2 As Integer
        Public DecimalSD As Integer
        Public DecimalRh As Integer
        Public DecimalTa As Integer
        Public DecimalOR As Integer
        Public DecimalPlotPw As Integer
        Public DecimalPlotAl As Integer
        Public DecimalPlotKK As Integer
        Public DecimalPlotMM As Integer
        Public DecimalPlotLs As Integer
        Public DecimalPlotDl As Integer
        Public DecimalPlotP1 As Integer
        Public DecimalPlotP2 As Integer
        Public DecimalPlotSD As Integer
        Public DecimalPlotRh As Integer
        Public DecimalPlotTa As Integer
        Public DecimalPlotOR As Integer

        Public ActAlpha As Double
        Public Active As Integer
        Public AltHypo As Integer
        Public BetaTrial As Double
        Public C As PassStructures.PassChartType

        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String

        'Used to handle exact Tests
        Public Name As String
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType

        ' this is used to differentiate between tests for proportions, ORs, risk
        'diff and risk ratio
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double

        'used to print out which test is being displayed
        Public ShortName As String
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public Statement As Integer

    End Structure

    <Serializable()>
    Public Structure CRMeanType
        Public Alpha As Double
        Public Allocation As Integer
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public CL As Double
        Public COV As Double
        Public ClusTorC As Integer
        Public D0 As Double
        Public D0L As Double
        Public D0U As Double
        Public D1 As Double

        'used for ORs for CI's with limits, and Ratios for IL1 & 2
        Public DE1 As Double
        Public DE2 As Double
        Public Delta As Double
        Public DF As Double
        Public iError As Integer
        Public EL As Double
        Public EU As Double
        Public HW As Double

        'This was added because S1S2 Survival has both an upper and lower
        'H0, as well as a H1.  All of these are calculated in normmean
        Public H0 As Double
        Public H0L As Double
        Public H0U As Double
        Public H1 As Double

        Public HType As Integer
        Public ICC As Double
        Public InSolveFor As Integer   'target is and CV or COV

        Public K As Double
        Public K1 As Double
        Public K2 As Double
        Public KK2 As Double  'used to avoid numerical overflows in T to Z approximation
        Public LimitsEqual As Integer 'used to keep from double counting below LS=US
        Public MM2 As Double  'for K*(K-1)/2; avoids overflow;
        Public M As Double
        Public M1 As Double
        Public M2 As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public NIM As Double  'Non Inferiority Margin
        Public P As Double
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public P1 As Double
        Public P2 As Double
        Public PC As Double
        Public PT0 As Double
        Public PT0U As Double
        Public PT0L As Double
        Public PT1 As Double
        Public R As Double
        Public Ratio As Double
        Public RE1 As Double
        Public RE2 As Double
        Public Rho As Double
        Public R1 As Double
        Public S As Double
        Public SigmaB As Double
        Public SigmaW As Double
        Public Sigma As Double
        Public SigmaXbar As Double
        Public TCrit As Double
        Public TestType As Integer
        Public Theta As Double

        'these are for T testing with unequal variances
        Public Xa As Double
        Public Xa1 As Double
        Public Xa2 As Double
    End Structure

    <Serializable()>
    Public Structure CRSurvType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public COV As Double

        'used for ORs for CI's with limits, and Ratios for IL1 & 2
        Public DE1 As Double
        Public DE2 As Double
        Public DF As Double
        Public EL As Double
        Public EU As Double
        Public HR As Double
        Public ICC As Double
        Public K1 As Double
        Public LimitsEqual As Integer 'Equals 1 if limits are equal
        ''' <summary>
        ''' K is an Integer here, while K1 and K2 are Double. A value assigned to K is rounded to a
        ''' whole number.
        ''' </summary>
        Public K As Integer
        Public K2 As Double
        Public KK2 As Double 'Used for computations
        Public MM2 As Double 'Used for computations
        Public M As Double
        Public M1 As Double
        Public M2 As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public NIM As Double  'Non Inferiority Margin
        Public Power As Double
        Public PowerTrial As Double

        'This was changed to Ratio to avoid confusion with other programs
        '974 Changed for naming consistency with program labels.
        Public Ratio As Double
        Public Rho As Double
        Public S1 As Double
        Public S2 As Double
        Public SigmaXbar As Double
        Public SurvType As Integer
        Public TCrit As Double
        Public TestType As Integer
        Public Xa As Double
        Public Xa1 As Double
        Public Xa2 As Double

    End Structure

    <Serializable()>
    Public Structure Chi2TestType
        Public Alpha As Double
        Public Value As Double
        Public Chi2 As Double
        Public ProbLevel As Double
        Public Decision As String

    End Structure

    <Serializable()>
    Public Structure CochArmitageType
        Public AlphaStr As String
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CFlag As Integer  'hold flag on if correction for continuity is used
        Public Contrast() As Double
        Public ContrastStr As String
        Public DecimalDose As Integer   'e.g 5.2%
        Public DecimalP As Integer  'decimals to display Pi with
        Public DecimalRptProbs As Integer   'decimals to display probabilities with
        Public Grouping As Integer       'variable and values introduced to
        Public HortAxis As Integer       'introduce a variable to "group" by
        Public KStr As String       'number of rows
        Public MCType_Renamed As Integer 'regression or ANOVA approach for multiple comparison
        Public Mean() As Double
        Public MinDiffStr As String
        Public NPatternStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType
        Public Precision As Double
        Public Term As LinearModelTypes.MTermType
        Public Ri() As Double
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SmFlag As Integer ' flag for small sample size computation

        Public SolveFor As Integer  'power, delta, k, nmax, nmin, or sample size
        Public Statement As Integer
        Public TestType As Integer  '=1 for all tests currently
        'used in computing Power, Min Diff, N, etc...
        Public TestStr As String
        Public AltHyp As Integer
        Public AltHypTypeStr As String
        Public AltHypStr As String
        Public DeltaStr As String
        Public Propstr As String
        Public Dosestr As String
        Public D() As Double    'array of doses
        Public Ni() As Double   'group sample sizes
        Public Prop() As Double 'proportion array
        Public PropSet() As Double
        Public AveProp As Double
        Public numgroups As Integer
        Public ArrayN As Integer   'sample size being currently used, total or per group
        Public Delta As Double    'minimum difference
        ''' <summary>
        ''' SumN and N1 are Integer, while the other sums are Double. A Double assigned to them is
        ''' rounded and throws OverflowException above Integer.MaxValue.
        ''' </summary>
        Public SumN As Integer
        Public SumDN As Double
        Public Dbar As Double

        Public SumD As Double
        Public SumNDD As Double
        Public N1 As Integer
        Public SumNPDD As Double
        Public SumNP As Double
        Public Pprob As Double
        Public Qprob As Double
        Public VarU0 As Double
        Public VarU As Double
        Public ZAlpha As Double
        Public MaxGroupNExact As Integer
        Public MaxMultNExact As Integer
        Public EqualSpaceDose As Integer
    End Structure

    <Serializable()>
    Public Structure CompDetailType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public CalcType As Integer
        Public Ecode As Integer
        Public Finish As Integer
        Public iter As Integer
        Public j As Integer
        Public N1 As Double
        Public N2 As Double
        Public Old1 As Double
        Public Old2 As Double
        Public P1 As Double
        Public P2 As Double
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public RR As Double
        Public S1 As Double
        Public S2 As Double
        Public TCrit As Double
        Public U1 As Double
        Public U2 As Double
        Public Diff As Double

        Public UseR As Integer
        Public VEBOI As Double
        Public VE As Double
        Public ZCrit As Double

    End Structure

    <Serializable()>
    Public Structure CompType
        Public AllocType As Integer
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double


        Public ChType As Integer
        Public C As PassStructures.PassChartType
        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer     'decimals to display sample sizes with
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalPs As Integer     'decimals to display Pr1 w/
        Public DecimalVERR As Integer   'decimals to dis. VE or RR diff with
        Public DecimalRatio As Integer  'decimals to display ratio with
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalN As Integer      'decimal to display total sample size with
        Public DecimalSD As Integer     'decimals to display SD w/
        Public DecimalDif As Integer    'decimals to dis. diff with

        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotProps As Integer
        Public DecimalPlotDiff As Integer
        Public DecimalPlotD_R_OR As Integer     'to display D, R or odds-ratio plot values with
        Public DecimalPlotRatio As Integer      'to display ratio in plot values with
        Public DecimalPlotPercent1 As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public Hypostr0 As String
        Public N As Double
        Public N1Str As String
        Public N2Str As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType

        'this is used to differentiate between the various means and proportions
        Public ParmType As Integer
        Public SampleSizeType As Integer    'sample size type: total or per group
        Public SDInType As Integer  'this integer is used to translate the input of SD to
        Public Search As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SolveFor As Integer  'is and CV or COV
        Public Statement As Integer
        Public TestType As Integer
        Public UseR As Integer
    End Structure

    <Serializable()>
    Public Structure Corr1SimIterType
        'hold average of each element of V11 variance-covariance matrix over simulations
        Public X() As Double

        Public Alpha As Double
        Public Alpha1 As Double
        Public Corr0 As Double
        Public Corr1 As Double
        Public Z12() As Double
        Public Z1() As Double
        Public Z2() As Double

        '---
        Public H As SimulationMath.BetaHoldType
        Public Beta As Double
        Public Power As Double
        '---
        Public N As Double
        Public Old1 As Double
        Public Old2 As Double

    End Structure

    <Serializable()>
    Public Structure Corr1SimRunType
        Public BivariateNormal As Integer
        Public SimAlpha As Double
        Public SimAlphaX As SimulationMath.SimDataType
        Public SimPowerX As SimulationMath.SimDataType
        Public SimAlphaY As SimulationMath.SimDataType
        Public SimPowerY As SimulationMath.SimDataType
        Public Test As String
        Public TestPlotName As String
        Public NumTests As Integer
        Public TestType As Integer
        Public TestActive() As Integer
        Public TestName() As String
        Public TestName1() As String 'First name of the test
        Public TestName2() As String  'Second Name if test need another name,  e.g. Monte Carlo test
        Public Str_Renamed() As String

        Public UseR As Integer
        ''' <summary>
        ''' Both AlphaStr and BetaStr are String, because one As clause applies to every name in the
        ''' list.
        ''' </summary>
        Public AlphaStr, BetaStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public AltHypo As Integer
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        ''' <summary>
        ''' All nine names in this declaration are Integer, because the single As clause covers the
        ''' whole list.
        ''' </summary>
        Public Search, Statement, ShowReports, ShowCI, ShowDefs,
                ShowRef, ShowDetail, ShowCompare, ShowComparePlots As Integer

        Public DecimalRptProbs As Integer   'decimals to display probabilities with

        'decimal specification for displaying means and sds
        Public DecimalMeans As Integer

        'decimals to display effect size with
        Public DecimalES As Integer

        Public DecimalRatio As Integer  'decimals to display ratio with
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure CoxRegType

        Public AltHypo As Integer
        Public Alpha As Double
        Public B As Double
        Public Beta As Double
        Public BetaTrial As Double
        Public COV As Double
        Public Deviation As Double
        Public Deviation0 As Double
        Public Deviation1 As Double
        Public Deviation2 As Double
        Public DE As Double
        Public DE1 As Double
        Public DE2 As Double
        Public Events As Double
        Public Events1 As Double
        Public Events2 As Double
        Public EventRatesEqual As Integer
        Public HI As Double
        Public R As Double
        Public I2 As Double
        Public HiHaz As Integer
        Public HeteroInputType As Integer
        Public HR As Double
        Public HR0 As Double
        Public HR1 As Double
        Public HRL As Double
        Public HRMargin As Double
        Public K As Double
        Public K1 As Double
        Public K2 As Double
        Public KK2 As Double
        Public Ks As Double

        Public SN As Double     'design input sample size for p1
        Public SN1 As Double    'design input sample size for group 1
        Public SN2 As Double    'design input sample size for group 2

        Public SNO As Double    'design output sample size for p1
        Public SNO1 As Double   'design output sample size for group 1
        Public SNO2 As Double   'design output sample size for group 2

        Public SC As Double     'continuous covariate
        Public C1 As Double     'continuous covariate group 1
        Public C2 As Double     'continuous covariate group 2

        Public M1 As Double     'mean of binary covariate for group 1
        Public M2 As Double     'mean of binary covariate for group 2

        Public MM2 As Double

        Public NOTot As Double
        Public NO1 As Double
        Public NO2 As Double

        Public N As Double      'used for total sample size
        Public N1 As Double
        Public N2 As Double
        Public NN2 As Double
        Public N2Hold As Double
        Public OR1 As Double
        Public OR0 As Double
        Public P1 As Double
        Public P10 As Double
        Public P11 As Double
        Public P2 As Double
        Public Pev1 As Double
        Public Pev2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Rho As Double
        Public RR1 As Double
        Public RR0 As Double
        Public VB As Double
        Public VW As Double
        Public VE0 As Double
        Public VE1 As Double
        Public VEType As Integer
        Public ZAlpha As Double
    End Structure

    <Serializable()>
    Public Structure CureModel1SType
        Public AlphaStr As String
        Public PowerStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public TaStr As String
        Public TfStr As String
        Public KStr As String
        ''' <summary>
        ''' Both Lm0inStr and Lm1inStr are String.
        ''' </summary>
        Public Lm0inStr, Lm1inStr As String
        Public LinType As Integer
        Public AltHypo As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public SearchLower As Integer
        Public Sides As Integer
        Public SolveFor As Integer
        Public T0 As Double
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Statement As Integer

        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalE1 As Integer
        Public DecimalP1 As Integer
        Public DecimalLambda As Integer
        Public DecimalHR As Integer
        Public DecimalMS As Integer
        Public DecimalSP As Integer
        Public DecimalK As Integer
        Public DecimalTime As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure CureModel1SdType
        Public AltHypo As Integer
        Public Alpha As Double
        Public Power As Double
        Public PowerTrial As Double
        ''' <summary>
        ''' Ta, Tf and k are all Double.
        ''' </summary>
        Public Ta, Tf, k As Double
        ''' <summary>
        ''' L0, L1, HR, M0 and M1 are all Double.
        ''' </summary>
        Public L0, L1, HR, M0, M1 As Double
        ''' <summary>
        ''' Pi0 and Pi1 are both Double.
        ''' </summary>
        Public Pi0, Pi1 As Double
        ''' <summary>
        ''' S0 and S1 are both Double.
        ''' </summary>
        Public S0, S1 As Double
        Public T0 As Double
        ''' <summary>
        ''' E1 and P1 are both Double.
        ''' </summary>
        Public E1, P1 As Double
        Public T As Double

        Public SearchLower As Integer
        Public SolveFor As Integer
        Public LinType As Integer

        'added for iterative solution
        Public Finish As Integer
        Public LogicType As Integer
        Public Upper As Double
        Public Lower As Double
        Public iter As Integer
        Public MaxIters As Double
        Public N As Double
        Public Old1 As Double
        Public Old2 As Double
        Public ParmDbl As Double
        Public Sides As Integer
    End Structure

    <Serializable()>
    Public Structure DemRegType
        Public C As PassStructures.PassChartType
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Search As Integer

        'either UPL, LPL, SD, Var or n
        Public CVorSD As Integer

        Public SumOfSquares As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public PowerTrialB As Double
        Public PowerTrialA As Double
        Public Alpha As Double
        Public Slope As Double
        Public Intercept As Double
        Public CV As Double
        Public SD As Double
        Public Xm As Double
        Public N As Double
        Public MinX As Double
        Public MaxX As Double
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowReports As Integer
        Public ShowRef As Integer
        Public SolveFor As Integer
        Public Statement As Integer
    End Structure

    <Serializable()>
    Public Structure DetailType
        Public Oh() As Object
    End Structure

    <Serializable()>
    Public Structure ExpoHazRateDiffType
        Public Accrual As Double
        Public Alpha As Double
        Public Beta As Double
        Public BetaTrial As Double
        Public D As Double
        Public Diff As Double
        Public Ed1 As Double
        Public Ed2 As Double
        Public Events As Double
        Public Events1 As Double
        Public Events2 As Double

        Public EntryParm As Double
        Public FollowUp As Double
        Public Gamma As Double
        Public h1 As Double
        Public h2 As Double
        Public HR As Double
        Public Lh1 As Double
        Public Lh2 As Double
        Public LossHazRatesEqual As Integer
        Public MarginDelta As Double
        Public MarginH2 As Double
        Public MarginHR As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public PropGroup1 As Double
        Public S1 As Double
        Public S2 As Double
        Public ZAlpha As Double
    End Structure

    <Serializable()>
    Public Structure FlemHarrDetailType
        Public Di As Double
        Public D1 As Double
        Public D2 As Double
        Public Nj As Double
        Public h1 As Double
        Public h2 As Double
        Public N1 As Double
        Public N2 As Double
        Public Phi As Double
        Public ri As Double
        Public Si As Double
        Public S1 As Double
        Public S2 As Double
        Public Tm As Double
        Public Theta As Double
    End Structure

    <Serializable()>
    Public Structure KappaDetailType
        Public AltHyp As Integer
        Public CC As Double
        Public CI As ConfidenceLimitCalc.ConfidenceResult
        Public Kappa As Double
        Public N As Double
        Public NumGroups As Integer
        Public PE As Double
        Public PO As Double
        Public PropVals(,) As Double
        Public PropSet() As Double
        Public SD As Double
        Public SE As Double
        Public Sides As Integer
        Public TestType As Integer
        Public W As Double
        Public WTrial As Double
    End Structure

    <Serializable()>
    Public Structure KappaType
        Public AlphaStr As String
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CCStr As String
        Public CFlag As Integer  'hold flag on if correction for continuity is used
        Public DecimalDose As Integer   'e.g 5.2%
        Public DecimalP As Integer  'decimals to display Pi with
        Public DecimalRptProbs As Integer   'decimals to display probabilities with
        Public Grouping As Integer
        Public HortAxis As Integer
        Public KStr As String   'number of rows
        Public MinDiffStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public PrecStr As String
        Public P As PassStructures.PassPlotType
        Public PE As Double
        Public PO As Double
        Public POStr As String
        Public Precision As Double
        Public SD As Double
        Public SDStr As String
        Public SE As Double
        Public Sides As Integer
        Public Term As LinearModelTypes.MTermType
        Public WStr As String
        Public Ri() As Double
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer '=1 for all tests at this time.  only one type of kappa
        Public TestStr As String
        Public AltHyp As Integer
        Public AltHypTypeStr As String
        Public AltHypStr As String
        Public Propstr As String
        Public Kappa1str As String
        Public Kappa0str As String

        Public Prop() As Double    'the conditional matrix
        Public PropSet() As Double
        Public AveProp As Double
        Public numgroups As Integer
        Public ArrayN As Integer   'sample size being currently used, total or per group
        Public Delta As Double    'minimum amount for a difference to fit the desired goal
        Public Search As Integer
        Public N1 As Integer
        Public ZAlpha As Double
    End Structure

    <Serializable()>
    Public Structure LinsConCorrDetailType
        Public Alpha As Double
        Public Beta As Double
        Public Cb As Double
        Public CCC0 As Double
        Public CCC1 As Double
        Public InputType As Integer    'CCC0 or CCC1
        Public N As Double
        Public Power As Double
        Public R2x As Double
        Public Rc As Double
        Public Rca As Double           'Rho + (Z(1-Beta/2)*SD_r)
        Public Rho0 As Double
        Public Rho1 As Double
        Public Rho2 As Double 'use this for forumla intermediate
        Public S As Double
        Public S1 As Double
        Public S2 As Double
        Public S3 As Double            'standard error
        Public SS As Double
        Public TargetBeta As Double
        Public TargetPower As Double
        Public U0 As Double
        Public U1 As Double
        Public V0 As Double
        Public V1 As Double
        Public X As Double
        Public Z As Double             'Z(r)
        Public Za As Double            'Z(1-Alpha/2)
        Public Zb As Double            'Z(1-Beta/2)
        Public Zca As Double           'Z(Rca)
    End Structure

    <Serializable()>
    Public Structure LinsConCorrType
        Public AlphaStr As String
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public DecimalES As Integer     'decimals to display effect size with
        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalCCC As Integer    'decimals to display Concordance Correlation Coefficient with
        Public DecimalRho As Integer    'decimals to display Pearson's Correlation with
        Public DecimalUV As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public InputType As Integer
        Public NStr As String
        Public P As PassStructures.PassPlotType

        Public Precision As Double
        Public Rho0Str As String
        Public Rho1Str As String
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SolveFor As Integer
        Public Statement As Integer

        Public U0Str As String
        Public U1Str As String
        Public V0Str As String
        Public V1Str As String
    End Structure

    <Serializable()>
    Public Structure LogRank1SType
        Public AlphaStr As String
        Public PowerStr As String
        Public NStr As String
        Public TaStr As String
        Public TfStr As String
        Public ThetaStr As String
        Public KStr As String
        ''' <summary>
        ''' Both Lm0inStr and Lm1inStr are String.
        ''' </summary>
        Public Lm0inStr, Lm1inStr As String

        Public LinType As Integer
        Public AccType As Integer
        Public RhoToThetaPrec As Double
        Public AltHypo As Integer
        Public ThetaType As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String

        Public ThetaRhoVal() As Double
        Public RhoVal() As Double
        Public ThetaVal() As Double
        Public SearchLower As Integer
        Public Sides As Integer
        Public SolveFor As Integer
        Public T0 As Double
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer

        Public Statement As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalE1 As Integer
        Public DecimalP1 As Integer
        Public DecimalLambda As Integer
        Public DecimalHR As Integer
        Public DecimalMS As Integer
        Public DecimalSP As Integer
        Public DecimalK As Integer
        Public DecimalRa As Integer
        Public DecimalTime As Integer
        Public DecimalRho As Integer
        Public DecimalTheta As Integer
        Public RptActive() As Integer
        ''' <summary>
        ''' Five-dimensional index array. Copying this structure by assignment shares it.
        ''' </summary>
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public NumRptColumns As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure LogRank1SdType
        Public AccType As Integer
        Public AltHypo As Integer
        Public Alpha As Double
        Public E1 As Double
        Public Finish As Integer
        Public H0 As Double
        Public H1 As Double
        Public HR As Double
        Public iter As Integer
        Public Shape As Double
        Public L0 As Double
        Public L1 As Double
        Public LogicType As Integer
        Public Lower As Double
        Public LinType As Integer
        Public M0 As Double
        Public M1 As Double
        Public MaxIters As Double
        Public Mu As Double
        Public N As Double
        Public N0 As Double
        Public N1 As Double
        Public Old1 As Double
        Public Old2 As Double
        Public P0 As Double
        Public P1 As Double
        Public ParmDbl As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Ra0 As Double
        Public Rho As Double
        Public S0 As Double
        Public S1 As Double
        Public Sides As Integer
        Public Sigma2 As Double
        Public SearchLower As Integer
        Public SolveFor As Integer
        Public T As Double
        Public T0 As Double
        Public Ta As Double
        Public Ta0 As Double
        Public Tf As Double
        Public Theta0 As Double
        Public Theta1 As Double
        Public Upper As Double
        Public V As Double
        Public W0 As Double
        Public W1 As Double

    End Structure

    <Serializable()>
    Public Structure LogRank2GType
        Public AlphaStr As String
        Public AltHypo As Integer
        Public AccType As Integer
        Public Allocation As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalE1 As Integer
        Public DecimalP1 As Integer
        Public DecimalLambda As Integer
        Public DecimalHR As Integer
        Public DecimalMS As Integer
        Public DecimalSP As Integer
        Public DecimalR As Integer      'decimals to display R with
        Public DecimalK As Integer      'decimals to display group 1 sample size fraction (k) with
        Public DecimalN As Integer      'decimals to display total sample size with
        Public DecimalRa As Integer
        Public DecimalTime As Integer
        Public DecimalW As Integer      'decimals to display event rate withs
        Public DecimalNRatio As Integer     'decimals to display sample size ratio with
        Public DecimalPercent1 As Integer   '
        Public DecimalPlotN As Integer
        Public DecimalPlotNRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public DecimalPlotW As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public PowerStr As String
        Public NStr As String
        Public KStr As String
        ''' <summary>
        ''' Both Lm0inStr and Lm1inStr are String.
        ''' </summary>
        Public Lm0inStr, Lm1inStr As String
        Public LinType As Integer
        Public N1_NStr As String
        Public N2_R_PercN1Str As String
        Public NumRptColumns As Integer
        Public NumIntervals As Integer
        Public RptActive() As Integer
        Public RhoToThetaPrec As Double
        Public RhoVal() As Double
        Public SampleSizeType As Integer
        Public SearchLower As Integer
        Public ShowReports As Integer
        Public ShowReports1 As Integer  'show detailed statistical power report
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Sides As Integer
        Public SolveFor As Integer
        Public SolveFor0 As Integer   ' n=0, identifies n1 and n2 as input and output variables, = 1 solves for n1 and n2
        Public Statement As Integer
        Public T0 As Double
        Public TaStr As String
        Public TeStr As String
        Public TfStr As String
        Public ThetaStr As String
        Public ThetaType As Integer
        Public ThetaRhoVal() As Double
        Public ThetaVal() As Double
        Public UseR As _UseRType
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure LogRank2GdType
        Public AccType As Integer       'enrollment times
        Public AltHypo As Integer
        Public Alpha As Double
        Public B As Double              'binomial coefficient
        Public Beta As Double
        Public BetaTrial As Double
        Public E1 As Double
        Public E2 As Double
        Public ET As Double             'total expected events (Pi^-.5)
        Public Finish As Integer
        Public H0 As Double
        Public H1 As Double
        Public HR As Double
        Public iter As Integer
        Public Shape As Double              'sample size ratio
        Public L0 As Double
        Public L1 As Double
        Public LogicType As Integer
        Public Lower As Double
        Public LinType As Integer
        Public M As Integer             'enrollment time intervals
        Public M0 As Double
        Public M1 As Double
        Public MaxIters As Double
        Public Mu As Double             'mean of log of censoring distribution
        Public N As Double              'total sample size
        Public N0 As Double
        Public N1 As Double
        Public N2 As Double
        Public Old1 As Double
        Public Old2 As Double
        Public P0 As Double
        Public P1 As Double
        Public ParmDbl As Double
        Public Power As Double
        Public PowerTrial As Double
        Public R As Double
        Public Ra0 As Double
        Public Rho As Double            'lost to censoring rate
        Public S0 As Double
        Public S1 As Double
        Public Sides As Integer
        Public Sigma2 As Double         'variance of the log of the censoring distribution
        Public SearchLower As Integer
        Public SolveFor As Integer
        Public T As Double
        Public T0 As Double
        Public Ta As Double
        Public Ta0 As Double
        Public Tf As Double
        Public Theta0 As Double
        Public Theta1 As Double
        Public Upper As Double          'upper
        Public UseR As Integer
        Public W As Double              'event rate
        Public W0 As Double
        Public W1 As Double
    End Structure

    <Serializable()>
    Public Structure LogRank3Type
        Public ArrayParts() As PassArrayType
        Public Accrual As Double
        Public AccuralType As Integer
        Public AccrualId As Integer
        Public AcPrct() As Double
        Public AllocSFN As Integer
        Public AllocSFP As Integer
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public CenPrct() As Double
        Public ColumnWidth As Double
        Public Deviation As Double
        Public DGamma As Double 'Output variable used in sample size calcs
        Public DPhi As Double 'Output variable used in sample size calcs
        Public DPhiTheta As Double 'Output variable used in sample size calcs
        Public DropIn As Double
        Public E0 As Double
        Public E1 As Double
        Public Ed As Double
        Public Events As Double
        Public Events1 As Double
        Public Events2 As Double

        Public Events0 As Double       'events in control arm
        Public Events10 As Double      'events in control arm with no dropin
        Public Events20 As Double      'events in treatment arm with no dropout
        Public Finish As Integer
        Public FollowUp As Double
        Public Hazard1 As Double
        Public Haz2Type As Integer
        Public Hazard2 As Double
        Public HR As Double
        Public HR0 As Double

        Public iter As Integer
        Public StepIndex As Integer
        Public LogicType As Integer
        Public Loss1 As Double
        Public Loss2 As Double
        Public Lower As Double
        Public MaxIters As Double
        Public Mort1 As Double  'deaths or dropouts due to control group
        Public Mort2 As Double  'deaths or dropouts due to treatment group

        Public MR As Double
        Public MST1 As Double   'Mean Survival Time group 1
        Public MST2 As Double   'Mean Survival Time group 2
        Public N As Double
        Public N1 As Double     'Calculated as a result of running procedure
        Public N2 As Double     'Calculated as a result of running procedure
        Public NumA As Integer  'number of A(x) in array (user input)
        Public NonComp As Double
        Public NumAccrual As Integer    'number of accruals (user input)
        Public NumAccrualInts As Integer
        Public NumFollowup As Integer   'number of followups (user input)
        Public NumFollowUpInts As Integer
        Public NumInts As Integer       'total number of intervals (output)

        'For designs using Lubin-Foulkes method, the total number of intervals 
        'is the number of accrual plus followup intervals
        Public NumIntervals As Integer

        'Not used in LR3 now, used in FlemHarr.  This allows TotalTime 
        'to be put into LR3 easily.  NumTotalTime
        Public NumTotalTime As Integer
        'Has all the time information, hazard(s), loss(es), etc..
        Public Oh() As Object
        ''' <summary>
        ''' Oh, declared above, holds Object values. Serialization of this type succeeds only if
        ''' each of those values is serializable.
        ''' </summary>
        Public Old1 As Double
        Public Old2 As Double
        Public PC As Double         'PC&PE: scaled param, but not rates
        Public PE As Double
        Public PPC As Double        'Strat PC&PE: scaled & stratified param, not rates
        Public PPE As Double
        Public ParmDbl As Double
        Public PDeaths As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Prop1 As Double
        Public Prop2 As Double
        Public SearchLower As Integer
        Public SolveFor As Integer
        Public SumDDi As Double 'Used to hold calculations: RhoGamma*(1-Di)
        Public SumRhoGamma As Double    'intermediate for DGamma
        Public SumRhoNeta As Double     'intermediate for DPhi and DPhiTheta
        Public SumRhoNeta2 As Double    'intermediate for DPhi and DPhiTheta
        Public Surv1 As Double
        Public Surv2 As Double
        Public Sides As Integer
        Public TotalTime As Double  'Total study time in the age of the patient
        Public T0 As Double
        ''' <summary>
        ''' Type is a reserved word in Visual Basic, so the field name is bracketed. It is read as
        ''' .Type without brackets after a dot.
        ''' </summary>
        Public [Type] As Integer
        Public Uniform As Integer
        Public Upper As Double
        Public UseDatabase As Integer
        Public UseR As Integer
        Public V0 As Double
        Public V1 As Double

        Public VarType As Integer   'Type of variance calculation used
        Public WtFlag As Integer    'WtFlag 1 for weighted, and 2 for not
        Public Wt() As Double
        Public Xa As Double
        Public Z0 As Double
    End Structure

    <Serializable()>
    Public Structure LogRankHasegawaDType
        Public AccType As Integer
        Public AltHypo As Integer
        Public Alpha As Double
        Public Atom As Double
        Public B As Double      ' Work var for binomial coefficient

        Public Beta As Double
        Public BetaTrial As Double
        Public E As Double
        Public E1 As Double
        Public E2 As Double
        Public ET As Double

        Public FH() As FlemHarrDetailType
        Public Finish As Integer
        Public H0 As Double
        Public H1 As Double
        Public HR As Double
        Public iter As Integer
        Public k As Double
        Public L0 As Double
        Public L1 As Double
        Public LogicType As Integer
        Public Lower As Double
        Public LinType As Integer
        Public M As Integer
        Public M0 As Double
        Public M1 As Double
        Public MaxIters As Double
        Public Mu As Double
        Public N As Double
        Public N0 As Double
        Public N1 As Double
        Public N2 As Double
        Public NumIntervals As Double
        Public Old1 As Double
        Public Old2 As Double
        Public P0 As Double
        Public P1 As Double
        Public pP As Double

        Public ParmDbl As Double
        Public Power As Double
        Public PowerTrial As Double
        Public qQ As Double
        Public Ra0 As Double
        Public Rho As Double
        Public S0 As Double
        Public S1 As Double
        Public Sides As Integer
        Public Sigma2 As Double
        Public SearchLower As Integer
        Public SolveFor As Integer
        Public T As Double
        Public T0 As Double
        Public Ta As Double
        Public Ta0 As Double
        Public Te As Double
        Public Tf As Double
        Public Theta0 As Double
        Public Theta1 As Double
        Public Upper As Double
        Public UseR As Integer
        'added W to be used in ctcc,sam
        Public W As Double
        Public W1 As Double
        Public W2 As Double


    End Structure

    <Serializable()>
    Public Structure LogRankHasegawaType
        Public AlphaStr As String
        Public AltHypo As Integer
        Public AccType As Integer
        Public Allocation As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalE1 As Integer
        Public DecimalP1 As Integer
        Public DecimalLambda As Integer
        Public DecimalHR As Integer
        Public DecimalMS As Integer
        Public DecimalSP As Integer
        Public DecimalR As Integer      'decimals to display R with
        Public DecimalK As Integer      'decimals to display group 1 sample size fraction (k) with
        Public DecimalN As Integer      'decimals to display total sample size with
        Public DecimalRa As Integer
        Public DecimalTime As Integer
        Public DecimalW As Integer      'decimals to display event rate with
        Public DecimalNRatio As Integer     'decimals to display sample size ratio with
        Public DecimalPercent1 As Integer   '
        Public DecimalPlotN As Integer
        Public DecimalPlotNRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public DecimalPlotW As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public PowerStr As String
        Public NStr As String
        Public KStr As String
        ''' <summary>
        ''' Both Lm0inStr and Lm1inStr are String.
        ''' </summary>
        Public Lm0inStr, Lm1inStr As String
        Public LinType As Integer
        Public N1_NStr As String
        Public N2_R_PercN1Str As String
        Public NumRptColumns As Integer
        Public NumIntervals As Integer
        Public pP As Double
        Public qQ As Double
        Public RptActive() As Integer
        Public RhoToThetaPrec As Double
        Public RhoVal() As Double
        Public SampleSizeType As Integer
        Public SearchLower As Integer
        Public ShowReports As Integer
        Public ShowReports1 As Integer  'show detailed statistical power report
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Sides As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public T0 As Double
        Public TaStr As String
        Public TeStr As String
        Public TfStr As String
        Public ThetaStr As String
        Public ThetaType As Integer
        Public ThetaRhoVal() As Double
        Public ThetaVal() As Double
        Public UseR As _UseRType
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure LogRegNormType
        Public Alpha As Double
        Public Intercept2 As Double     'first type intercepts
        Public Slope2 As Double     'first type slopes
        Public Beta As Double
        Public Effect As Double
        Public Gamma As Double
        Public MeanXy0 As Double
        Public MeanXy1 As Double
        Public N As Double
        Public N0 As Double
        Public N1 As Double
        Public NumSides As Integer
        Public Orr As Double
        Public P1 As Double
        Public Power As Double
        Public Py0 As Double
        Public Py1 As Double
        Public P1X As Double
        Public Tau As Double
        Public Var0 As Double
        Public Var1 As Double
        Public Zalf As Double
        Public Zpwr As Double
    End Structure

    <Serializable()>
    Public Structure MCProbType 'more or less kept in cor as is
        Public CoefA() As Double
        Public CoefAH() As Double

        Public CoefB() As Double
        Public CoefBh() As Double

        Public CoefC() As Double
        Public CCEps As Double
        Public DFerror As Double
        Public DFError2 As Double
        Public DFErrorMax As Double
        Public DEps As Double

        Public Fact1() As Double
        Public Fact2() As Double
        Public LGDFE As Double

        Public IFact As Integer
        Public InitFlag As Integer
        Public MaxIters As Integer
        Public NDim As Integer

        Public PD As Integer
        Public UpperPh() As Double
        Public LowerPl() As Double
        Public Precision As Integer

        Public Sqr2 As Double
        Public UpperWh() As Double
        Public WhLn() As Double
        Public LowerWl() As Double
        Public ZH() As Double
    End Structure

    <Serializable()>
    Public Structure MCSimDetailType
        Public NCount(,) As Integer
        Public PCount(,) As Integer
        Public Cnt(,) As Integer
        Public Pairs() As Integer
    End Structure

    <Serializable()>
    Public Structure MCSimDetailTypec
        Public NCount() As Integer
        Public PCount() As Integer
        Public Cnt(,) As Integer
        Public Pairs() As Integer
    End Structure

    <Serializable()>
    Public Structure MCSimOutType 'Simulation Out Type
        Public Al() As MCSimDetailType
        Public Pwr() As MCSimDetailType
    End Structure

    <Serializable()>
    Public Structure MCSimOutTypec 'Simulation Out Type
        Public Al() As MCSimDetailTypec
        Public Pwr() As MCSimDetailTypec
    End Structure

    <Serializable()>
    Public Structure MCcntlPropPSetType
        Public PSet() As Double
    End Structure

    <Serializable()>
    Public Structure MCcntlPropType
        Public Sides As Double
        Public MaxIters As Double
        Public SolveFor As Integer
        Public LimitsEqual As Integer 'Used for calculation of survival rates
        Public HortAxis As Integer
        Public Grouping As Integer
        Public NumSet() As Integer
        Public NumActiveSets As Integer
        Public ActiveSet() As Integer  'added so if only one set is used we
        'don't need to repeat prediction rates

        Public NumGroups As Integer

        Public WhichTest As Integer ' Wald, Cul, Cacl, Score, FW, FS, CR
        Public SigmaMultActive As Integer

        Public ExactTests As Integer 'Which pvalue to use in calculating Alpha

        Public ParmType As Integer  'e.g. mean, cv, cov, r
        Public CC As Double         'correction factor
        Public CC1 As Double        'used for output power corr factor
        Public BonferroniOption As Integer
        Public BonferroniValue As Double
        Public AdjAlpha As Double

        Public AltHypo As Integer
        Public MaxNExactPower As Double
        Public ForceApprox As Integer
        Public CalcApproxPower As Integer
        Public ApproxUsedForExact As Integer
        Public ZeroMethod As Integer
        Public ZeroValue As Double

        Public HigherMeans As Integer
        Public NumTests As Integer

        Public T() As Prop1TestType
        Public TestName() As String
        Public TestNameTitle() As String
        Public Dropout As ArrayHelpers.DropoutType

        Public Statement As Integer
        Public ShowReports As Integer
        Public ShowRef As Integer
        Public ShowDefs As Integer
        Public ShowDetailRpt As Integer
        Public DecimalRptProbs As Integer   'decimals to display probabilities with)

        'decimal specification for displaying means and SDs
        Public DecimalMeans As Integer
        Public DecimalSD As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure


    '----------
    <Serializable()>
    Public Structure MCcntlPropValType
        ''' <summary>
        ''' Parallel input value lists, one array per parameter. PS is an array of structures that
        ''' each hold their own PSet array.
        ''' </summary>
        Public Alpha() As Double
        Public Power() As Double
        Public N() As Double
        Public NBase() As Double  'Needed to calculate power for Baseline dropouts
        Public Delta() As Double
        Public DU() As Double
        Public DL() As Double
        Public SD() As Double
        Public NIM() As Double  'non-inferiority Margin = HR0 in Bftm
        Public Pev() As Double
        Public M() As Double
        Public COV() As Double
        Public ICC() As Double
        Public HR0() As Double
        Public KTot() As Double
        Public KBase() As Double    'Needed to calculate power for Baseline dropouts
        Public R0() As Double
        Public P0() As Double
        Public ORR0() As Double

        Public PS() As MCcntlPropPSetType

    End Structure

    <Serializable()>
    Public Structure MannWhitneytype
        Public G1 As Integer
        Public G2 As Integer
        Public Diff0 As Double
        ' Summary stats of Groups 1 and 2
        Public N() As Object
        Public VarName() As String
        Public U() As Object
        Public Wnmean() As Object
        Public SumRanks() As Object
        Public Multiplicity As Object
        Public NumTieSets As Object

        Public wnsigma As Object
        Public Z As Object
        Public ZProb As PassStructures.Hypo2Type
        Public zProbcc As PassStructures.Hypo2Type
        Public ExactProb As PassStructures.Hypo2Type

        Public zcc As PassStructures.Hypo2Type  ' Corrected for cc z statistic
        Public ksmaxdiff12 As Object  ' Kolmogorov-Smirnov one way test: max diff G1<G2
        Public ksmaxdiff21 As Object  ' Kolmogorov-Smirnov one way test: max diff G1>G2
        Public KSMaxdiffAbs As Object ' Kolmogorov-Smirnov two way test based on max(ksmaxdiff12, ksmaxdiff21)
        Public KSProb95 As Object
        Public ksprobExact As Object

    End Structure

    <Serializable()>
    Public Structure MediationType
        Public Alpha As Double
        Public AB As Double     'Alpha*Beta
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double   'really gets Prop2 in ROUTINES
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public DecimalMeans As Integer
        Public DecimalRptProbs As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalRatio As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public ThetaX As Double
        Public BetaX As Double
        Public BetaM As Double
        Public CorrXM As Double
        Public SigmaX As Double
        Public SigmaM As Double
        Public SigmaE As Double
        Public SigmaAB As Double
        Public DE As Double


        Public R2M1 As Double
        Public R2M2 As Double

        Public EY As Double
        Public FX As Double
        Public FM As Double
        Public Prev As Double
        Public Psi As Double
        Public MType As Integer
        Public XType As Integer  'Varibale types, such as Age, Size of Tumor ...
        Public DataType As Integer   'Data types such as Creatinine, CRR and Survival

        Public N As Double  'Really N1 in ROUTINES
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType
        Public Power As Double
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowReports As Integer
        Public ShowRef As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer
    End Structure

    <Serializable()>
    Public Structure MichaelisMentenDetailType
        Public AltHyp As Integer
        Public CC As Double
        Public CIVMax As ConfidenceLimitCalc.ConfidenceResult
        Public CIKm As ConfidenceLimitCalc.ConfidenceResult
        Public VMax As Double
        Public VMaxWidth As Double
        Public VMaxWidthTrial As Double
        Public Km As Double
        Public KmWidth As Double
        Public KmWidthTrial As Double
        Public Sigma As Double
        Public N As Double
        Public Ni() As Double
        Public NGroups As Integer
        Public WhichParm As Integer
        Public PE As Double
        Public PO As Double
        Public PropVals(,) As Double
        Public PropSet() As Double
        Public SD As Double
        Public SE As Double
        Public Sides As Integer
        Public TestType As Integer
        Public W As Double
        Public WTrial As Double

    End Structure

    <Serializable()>
    Public Structure MichaelisMentenType
        Public AllocType As Integer
        Public AlphaStr As String
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CCStr As String
        Public CFlag As Integer  'hold flag on if correction for continuity is used
        Public DecimalDose As Integer   'e.g 5.2%
        Public DecimalP As Integer  'decimals to display Pi with
        Public DecimalRptProbs As Integer   'decimals to display probabilities with
        Public Grouping As Integer
        Public HortAxis As Integer
        Public KmStr As String
        Public KmWidthStr As String
        Public MinDiffStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        'this integer is used to Identify which Michaelis-Menten Parameter is solved for
        Public WhichParm As Integer
        Public P As PassStructures.PassPlotType
        Public PE As Double
        Public PO As Double
        Public POStr As String
        Public Precision As Double
        Public SD As Double
        Public SigmaStr As String
        Public Si() As Double
        Public SE As Double
        Public Sides As Integer

        Public Term As LinearModelTypes.MTermType
        Public VMaxStr As String
        Public VMaxWidthStr As String
        Public Ri() As Double
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer '=1 for all at this time.  Only one type of logistic
        Public TestStr As String
        Public AltHyp As Integer
        Public AltHypTypeStr As String
        Public AltHypStr As String
        Public Propstr As String
        Public Kappa1str As String
        Public Kappa0str As String

        Public Prop() As Double    'the conditional matrix
        Public PropSet() As Double
        Public AveProp As Double
        Public NGroups As Integer
        Public ArrayN As Integer   'sample size being currently used, total or per group
        Public Delta As Double    'minimum amount for a difference to fit the desired goal
        Public Search As Integer
        Public N1 As Integer
        Public ZAlpha As Double
    End Structure

    <Serializable()>
    Public Structure Mix3MeanLevel1Type
        ' For Mean Diff computations in LBack2
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public C As Double
        Public Delta As Double  'Used as true diff for power calc
        Public K As Double
        Public M1 As Double
        Public M2 As Double
        Public MM2 As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Ratio As Double
        Public Rho1 As Double
        Public Rho2 As Double
        Public Sigma As Double
    End Structure

    <Serializable()>
    Public Structure Mix3MeanLevel2Type
        ' For processing ICC computations Used for problem in LBack2
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public C As Double
        Public Delta As Double  'for ICC this is the ICC
        Public K1 As Double
        Public K2 As Double
        Public KK2 As Double
        Public M As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Ratio As Double
        Public Rho1 As Double
        Public Rho2 As Double
        Public Sigma As Double
        Public Slopetype As Integer
    End Structure

    <Serializable()>
    Public Structure Mix3MeanLevel3Type
        'For computing proportions in Lbak2
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public C1 As Double         'K/ LN2/LN1 LN2 vs ln1
        Public C2 As Double         'k2/LN1 ln2/ln1
        Public CC2 As Double        'ln2/LN1/C^(LN2?LN1-1)
        Public Delta As Double      'Used as true diff for power calc
        Public K As Double          'Diff/RootMSW
        Public M As Double          'Diff / SIGMA''ln2*2? between subject variance
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Ratio As Double
        Public Rho1 As Double
        Public Rho2 As Double
        Public Sigma As Double
        Public SlopeType As Integer
    End Structure

    <Serializable()>
    Public Structure Mix3PropLevel1Type
        Public Alpha As Double          'All needed for Back2
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public Difference As Double     'Used as true diff for power calc
        Public C As Double              'Original sigma squared
        Public K As Double              'Original K2*
        Public M1 As Double             'Original M2*
        Public M2 As Double             'Original M1*
        Public MM2 As Double            'Original MM2*
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public OddsRatio As Double      'Used as true value for power calc
        Public P1 As Double
        Public P2 As Double
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public P1H1 As P2ParmType
        Public Ratio As Double
        Public Rho1 As Double
        Public Rho2 As Double
    End Structure

    <Serializable()>
    Public Structure Mix3PropLevel2Type
        'For processing ICC computations Used for problem in LBack2
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public K1 As Double             'folded matrix
        Public K2 As Double             '
        Public KK2 As Double            'K1^2, sigma^2 in testing for

        Public Difference As Double    'Used as true diff for power calc
        Public C As Double             'Original sigma squared
        Public M As Double             'Original K2*
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public OddsRatio As Double
        Public P1 As Double
        Public P2 As Double
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public P1H1 As P2ParmType
        Public Ratio As Double
        Public Rho1 As Double
        Public Rho2 As Double
    End Structure

    <Serializable()>
    Public Structure Mix3PropLevel3Type
        ' For computing proportions in lev3back2
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public C1 As Double  'K/ LN2/LN1 from PASSCA matrix folding
        Public C2 As Double  'k2/LN1 ln2/ln1
        Public CC2 As Double ' ln2/LN1/C^(LN2/LN1-1)

        Public Difference As Double ' Used as true diff for power calc
        Public K As Double          'Original C
        Public M As Double          'Original K2*
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public OddsRatio As Double
        Public P1 As Double
        Public P2 As Double
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public P1H1 As P2ParmType
        Public Ratio As Double
        Public Rho1 As Double
        Public Rho2 As Double


    End Structure

    <Serializable()>
    Public Structure MixC4Type
        Public ActAlpha As Double
        Public Active As Integer
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer '=CC for test 1, used to identify 1st CIR test (Wald=0, CC=1)
        Public ComputeAllTests As Integer
        Public K1Str As String
        Public K2Str As String

        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer     'decimals to display sample sizes with
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalDelta As Integer  'decimals to display Delta with
        Public DecimalRho As Integer        'decimals to display ICC with
        Public DecimalrT As Integer
        Public DecimalSigma As Integer  'decimals to display Sigma & Var w/
        Public DecimalC As Integer
        'decimals to display HR with
        Public DecimalM As Integer
        Public DecimalK As Integer
        Public DecimalProps As Integer
        Public DecimalRatio As Integer  'decimals to display ratio with)
        Public DecimalDiff As Integer
        'decimals to display power plot points with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer

        'decimals to display range of K-S range plot points with
        Public DecimalPlotDelta As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotSigma As Integer
        ' decimals to display HR range of points in plot
        Public DecimalPlotM As Integer

        Public DeltaStr As String
        Public Grouping As Integer
        Public HortAxis As Integer

        Public C00Str As String
        Public C01Str As String
        Public C10Str As String
        Public C11Str As String

        Public M1Str As String
        Public M2Str As String

        Public N As Double

        Public Name As String
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType

        ' this is used to differentiate between Mean, Rho, Sigma and C tests
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public PowerStr As String
        Public RandomLevel As Integer
        Public RhoStr As String
        Public Search As Integer
        Public ShortName As String
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SigmaStr As String
        Public SolveFor As Integer
        Public Statement As Integer
        Public SlopeType As Integer
    End Structure

    <Serializable()>
    Public Structure MixK4Type
        Public ActAlpha As Double
        Public Active As Integer
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer '=CC for test 1, used to identify 1st CIR test (Wald=0, CC=1)
        Public ComputeAllTests As Integer
        Public C1Str As String
        Public C2Str As String

        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer     'decimals to display sample sizes with
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalDelta As Integer  'decimals to display Delta with
        Public DecimalRho As Integer        'decimals to display ICC with
        Public DecimalrT As Integer
        Public DecimalSigma As Integer  'decimals to display Sigma & Var w/
        Public DecimalC As Integer
        Public DecimalS1S2 As Integer
        'decimals to display HR with
        Public DecimalHR As Integer
        Public DecimalM As Integer
        Public DecimalK As Integer
        Public DecimalProps As Integer
        Public DecimalRatio As Integer  'decimals to display ratio with)
        Public DecimalDiff As Integer
        'decimals to display power plot points with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer

        'decimals to display range of K-S range plot points with
        Public DecimalPlotDelta As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotSigma As Integer
        ' decimals to display HR range of points in plot
        Public DecimalPlotM As Integer

        Public DeltaStr As String
        Public Grouping As Integer
        Public HortAxis As Integer

        Public K00Str As String
        Public K01Str As String
        Public K10Str As String
        Public K11Str As String

        Public M1Str As String
        Public M2Str As String


        Public N As Double

        Public Name As String
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType

        ' this is used to differentiate between Mean, Rho, Sigma and C tests
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public PowerStr As String
        Public RandomLevel As Integer
        Public RhoStr As String
        Public Search As Integer
        Public ShortName As String
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SigmaStr As String
        Public SolveFor As Integer
        Public Statement As Integer
        Public SlopeType As Integer
    End Structure

    <Serializable()>
    Public Structure MixM2Type
        Public ActAlpha As Double
        Public Active As Integer
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer '=CC for test 1, used to identify 1st CIR test (Wald=0, CC=1)
        Public ComputeAllTests As Integer
        Public COVStr As String
        Public CV2Str As String

        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer     'decimals to display sample sizes with
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalDelta As Integer  'decimals to display Delta with
        Public DecimalRho As Integer        'decimals to display ICC with
        Public DecimalrT As Integer
        Public DecimalSigma As Integer  'decimals to display Sigma & Var w/
        Public DecimalCOV As Integer
        Public DecimalC As Integer
        Public DecimalS1S2 As Integer
        'decimals to display HR with
        Public DecimalHR As Integer
        Public DecimalM As Integer
        Public DecimalK As Integer
        Public DecimalProps As Integer
        Public DecimalRatio As Integer  'decimals to display ratio with)
        Public DecimalOR As Integer
        Public DecimalDiff As Integer
        'decimals to display power plot points with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer

        'decimals to display range of K-S range plot points with
        Public DecimalPlotCOV As Integer
        Public DecimalPlotDelta As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotSigma As Integer
        ' decimals to display HR range of points in plot
        Public DecimalPlotHR As Integer
        Public DecimalPlotS1S2 As Integer
        Public DecimalPlotM As Integer

        Public Df1 As Double
        Public Df2 As Double
        Public DeltaStr As String
        Public ELStr As String
        Public EUStr As String
        Public Epsilonstr As String
        Public EqualNs As Integer
        Public Grouping As Integer
        Public HighMeans As Integer 'HightMeans=1 if High means<LowMeans, 0 if not
        Public HortAxis As Integer
        Public HRStr As String
        Public Hypostr As String

        Public K1Str As String
        Public K2Str As String
        Public Lambda As Double
        Public LimitsEqual As Integer 'Used for calculation of survival rates

        Public M1Str As String
        Public M2Str As String

        Public N As Double
        Public Name As String
        Public N1Str As String
        Public N2Str As String
        Public NStr As String
        Public NIMstr As String
        Public NumDF As Double
        Public NumStrata As Integer
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType

        ' this is used to differentiate between Mean, Variance, COV, S1S2Survival,
        'HazardRatio and Sigma tests
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public PowerStr As String
        Public RandomLevel As Integer
        Public RhoStr As String
        Public Search As Integer
        Public ShortName As String
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SigmasKnown As Integer
        Public SigmasEqual As Integer
        Public SigmaStr As String

        Public SolveFor As Integer  'power, sample size, or minimum true difference
        Public Statement As Integer
        Public SurvType As Integer 'S1-S2 vs Logistic Hazard Ratio
        Public S1Str As String 's1 or hr depending on surv type.  959
        Public S2Str As String 's2 only used in LogHazard
        Public SampleSizeType As Integer
        Public SlopeType As Integer
        Public TestName0 As String
        Public TestName1 As String
    End Structure

    <Serializable()>
    Public Structure MixM4Type
        Public ActAlpha As Double
        Public Active As Integer
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer '=CC for test 1, used to identify 1st CIR test (Wald=0,
        Public ComputeAllTests As Integer

        Public DecimalMeans As Integer
        Public DecimalNs As Integer
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalDelta As Integer
        Public DecimalRho As Integer
        Public DecimalrT As Integer
        Public DecimalSigma As Integer
        Public DecimalC As Integer
        Public DecimalS1S2 As Integer
        Public DecimalHR As Integer
        Public DecimalM As Integer
        Public DecimalK As Integer
        Public DecimalProps As Integer
        Public DecimalRatio As Integer
        Public DecimalDiff As Integer
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer

        Public DecimalPlotDelta As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotSigma As Integer
        Public DecimalPlotM As Integer

        Public DeltaStr As String
        Public Grouping As Integer
        Public HortAxis As Integer

        Public M00Str As String
        Public M01Str As String
        Public M10Str As String
        Public M11Str As String

        Public C1Str As String
        Public C2Str As String
        Public K1Str As String
        Public K2Str As String

        Public N As Double

        Public Name As String
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType

        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public PowerStr As String
        Public RandomLevel As Integer
        Public RhoStr As String
        Public Search As Integer
        Public ShortName As String
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SigmaStr As String
        Public SolveFor As Integer
        Public Statement As Integer

        Public SlopeType As Integer
    End Structure

    <Serializable()>
    Public Structure MixMeanC4Type
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public C As Double
        Public C00 As Double
        Public C01 As Double
        Public CC01 As Double
        Public C10 As Double
        Public CC10 As Double
        Public C11 As Double
        Public CC11 As Double
        Public Delta As Double
        Public K As Double
        Public K1 As Double
        Public K2 As Double
        Public KK2 As Double
        Public MM2 As Double
        Public M As Double
        Public M1 As Double  'Earlier known as M1iox
        Public M2 As Double  'Earlier known as M2iox
        Public N As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Ratio As Double

        'variable to be used in EstCIRMean Alg.
        Public RandLevel As Integer
        Public Rho1 As Double
        Public Rho2 As Double
        Public rT As Double
        Public Sigma As Double
        Public SlopeType As Integer

    End Structure


    <Serializable()>
    Public Structure MixMeanK4Type
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public C As Double
        Public C1 As Double
        Public C2 As Double
        Public CC2 As Double

        Public Delta As Double  'true difference used for power/prob
        Public K00 As Double
        Public LimitsEqual As Integer

        Public K As Double
        Public K01 As Double
        Public KK01 As Double
        Public K10 As Double
        Public KK10 As Double
        Public K11 As Double
        Public KK11 As Double
        Public MM2 As Double
        Public M As Double
        Public M1 As Double
        Public M2 As Double
        Public N As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Ratio As Double

        Public Rho As Double   'true value used for power/prob
        Public Rho2 As Double
        Public rT As Double
        Public Sigma As Double

        'Variables below are being used in SIM_ComputeCov_Beta_Sigma
        Public SlopeType As Integer 'Given in Lback2 Addin the Variance calculations
        Public RandLevel As Integer 'Given in Lback2 Addin the Variance calculations
    End Structure


    <Serializable()>
    Public Structure MixMeanM4Type
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public Delta As Double  'true difference used for power/prob
        Public M00 As Double
        Public LimitsEqual As Integer

        Public C As Double
        Public C1 As Double 'AlphaWithin
        Public C2 As Double 'AlphaWithin
        Public CC2 As Double

        Public M01 As Double
        Public MM01 As Double
        Public M10 As Double
        Public MM10 As Double
        Public M11 As Double
        Public MM11 As Double
        Public KK2 As Double

        Public K As Double
        Public K1 As Double
        Public K2 As Double
        Public N As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Ratio As Double

        Public Rho As Double
        Public rT As Double
        Public Sigma As Double

        Public SlopeType As Integer
        'Variables below are being used in SIM_ComputeCov_Beta_Sigma
        Public RandLevel As Integer 'Given in Lback2 Addin the Variance calculations
    End Structure


    <Serializable()>
    Public Structure MixMeanType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public COV As Double

        'used for ORs for CI's with limits, and Ratios for IL1 & 2
        Public DE1 As Double
        Public DE2 As Double
        Public Delta As Double

        Public DF As Double
        Public EL As Double
        Public EU As Double
        Public ICC As Double
        Public K1 As Double
        Public LimitsEqual As Integer 'Used for calculation of survival rates
        Public K As Double
        Public K2 As Double
        Public KK2 As Double
        Public MM2 As Double   'When number is large
        Public M As Double
        Public M1 As Double
        Public M2 As Double

        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public NIM As Double  'Non Inferiority Margin
        Public Power As Double
        Public PowerTrial As Double
        Public Ratio As Double
        Public RE1 As Double
        Public RE2 As Double
        '974   Changed for naming consistency with program labels.
        Public Rho As Double
        Public rT As Double
        Public Sigma As Double
        Public SigmaXbar As Double
        Public SlopeType As Integer
        Public TCrit As Double
        Public RandLevel As Integer         'Variables below are being used in SIM_ComputeCov_Beta_Sigma

        Public Xa As Double
        Public Xa1 As Double
        Public Xa2 As Double
    End Structure

    <Serializable()>
    Public Structure Mn2StrCRDetailType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public CM As Double
        Public Finish As Integer
        Public iter As Integer
        Public J As Integer
        Public N As Double
        Public Ns() As Double
        Public NumStrata As Integer
        Public NumClusters As Double
        Public NumClustersC As Double 'rounded and rescaled num clusters
        Public NumSubjects As Double
        Public Old1 As Double
        Public Old2 As Double
        Public Delta As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Rho As Double
        Public RVal As Double
        Public Sigma As Double
    End Structure

    <Serializable()>
    Public Structure Mn2StrCRHoldType
        Public StrataList() As StrataType
        Public Detail As Mn2StrCRDetailType
    End Structure

    <Serializable()>
    Public Structure Mn2StrCRType
        Public NumTests As Integer
        Public T() As Prop1TestType
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As _AltHypo
        Public AltHypo2 As _AltHypo2
        Public AltHypoDirection As _AltHypoDirection2
        Public Beta As Double
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer
        Public CMStr As String
        Public ComputeAllTests As Integer
        Public DecimalNMeans As Integer
        Public DecimalNs As Integer
        Public DecimalRptProbs As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalRatio As Integer
        Public DecimalM As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalOther As Integer
        Public DecimalC As Integer      'Decimal places for Cluster size
        Public DecimalK As Integer
        Public DecimalN As Integer      'Decimal places for Number of cluster
        Public DecimalRho As Integer    'Decimal places for ICC(rho)
        Public DecimalR As Integer      'Decimal places for Cons correction factor
        Public DecimalDelta As Integer  'Decimal place for Diff(a-b)
        Public DecimalSigma As Integer  ' decimal places for standard deviation (Sigma)
        Public DecimalNSD As Integer     'decimals to display total sample size with
        Public DecimalNCV As Integer
        Public DecimalPctN As Integer
        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotProps As Integer
        Public DecimalPlotDiff As Integer
        Public DecimalPlotD_R_OR As Integer ' value for D, R or odds-ratio plot values with
        Public DecimalPlotRatio As Integer     'to display ratio in plot values with
        Public DecimalPlotOddsRatio As Integer 'decimals to display OR in plot values with
        Public DecimalPlotM As Integer
        Public DecimalPlotK As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotPercent1 As Integer
        Public DecimalPlotOther As Integer
        Public EqualNs As Integer
        Public F2 As Double
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public Hypostr0 As String
        Public ICCstr As String
        Public Lambda As Double 'used to determine whether the effect rate used is rate difference, ratio
        'or odds ratio.  If lambda = 0 then difference, lambda = 1 then ratio,
        'lambda = 2 use odds ratio
        Public N As Double
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public NumDF As Double
        Public NumStrata As Integer
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType
        Public Power As Double
        Public DeltaStr As String
        Public PropTypeLabel As String
        Public Rstr As String
        Public Search As Integer    'none, find power, find sample size
        Public ShowCompare As Integer ' flag to for show comparison of different procedures
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public ShowPowerAlphaReport As Integer
        Public SigmaStr As String
        Public SolveFor As Integer 'power, sample size, prop1 or 2, or r2 (if simple case then solve r2 and N)
        Public Statement As Integer
        Public TestType As Integer '1 or 2 sided tests
        Public UseR As Integer
        Public WhichTest As Integer ' which of the five possible tests are being used
    End Structure

    <Serializable()>
    Public Structure MulticenterMeansType
        Public DiffStr As String
        Public SigmaStr As String
        Public RhoStr As String
        Public AlphaStr As String
        Public PowerStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public AltHypo As Integer
        Public Hypostr As String
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Statement As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure MultipleEndpointType
        Public N As Integer
        Public V1() As MultipleEndpointVariableType
        Public V2() As MultipleEndpointVariableType

    End Structure

    <Serializable()>
    Public Structure NTestType
        Public Active As Integer
        Public Alpha As Double
        Public NMin As Integer
        Public NMax As Integer
        Public Reject As Integer    'this is a toggle to show if H0 should be rejected
        Public ZAlpha As Double
        Public ZAlpha2 As Double
    End Structure

    <Serializable()>
    Public Structure NormalityTestType
        Public N As Integer
        Public NDbl As Double
        Public LogN As Double
        Public N2 As Integer
        'the next four are arrays of coefficients used for approximating critical values
        Public A() As Double 'used for Shapriro-Wilk test
        Public ACoef2(,) As Double  'used for J2 Critical Values
        Public ACut2() As Double    'used for J2 Critical Values
        Public CInit As Integer
        Public C1() As Double
        'next six used for Anderson Darling Test
        Public C2() As Double
        Public C3() As Double
        Public C4() As Double
        Public C5() As Double
        Public C6() As Double

        Public C7() As Double
        'next inflation parm. for 95% Kolmogorov-Smirnov Test
        Public C8() As Double
        'next for jarque-bera test
        Public C9() As Double
        Public G() As Double    'array of skew vals

        'Used in New Versions the AD and SW Tests
        Public NumTests As Integer
        ''' <summary>
        ''' NTest holds one NTestType per test.
        ''' </summary>
        Public NTest() As NTestType  'one for each test

        'these are used to determine Correct p value for tests the estimate Panvar
        'when they are NOT known
        'Alpha values likely used in study.
        Public Z90, Z95, Z99 As Double 'Two sided z def
        Public Small As Double
    End Structure

    <Serializable()>
    Public Structure ORProbType
        Public M1 As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public OddsRatio As Double
        Public Prob As Double
        Public Tail As Integer
        Public X As Double
    End Structure

    <Serializable()>
    Public Structure P2ParmType
        Public Value As Double ' field to store value, p1, p2, sigma, r1 ...
        Public Difference As Double ' field to store p1h1-p1h0=delta for props, p1-p2 for means
        Public Ratio As Double 'p1h1/p1h0 p1/p2
        Public OddsRatio As Double
    End Structure

    <Serializable()>
    Public Structure P2Type
        Public Alpha As Double
        Public AltHypo As _AltHypo
        Public AltHypo2 As _AltHypo2
        Public Beta As Double
        Public BetaTrial As Double
        Public CovM As Double
        Public Difference As Double
        Public E1 As Double
        Public E2 As Double
        Public ICC As Double
        Public InType As Integer   'target is and CV or COV
        Public K1 As Double
        Public MM1 As Double
        Public K As Double
        Public K2 As Double
        Public KK2 As Double  'used to avoid numerical overflows in T to Z approximation
        Public MM2 As Double  'for K*(K-1)/2; avoids overflow;
        Public M As Double
        Public M1 As Double
        Public M2 As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public NM As Double
        Public NRatio As Double
        Public OddsRatio As Double
        Public P1 As Double
        Public P2 As Double
        Public Pc As Double
        Public Pt As Double
        Public PtDR As Double
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public P1H0L As P2ParmType
        Public P1H0U As P2ParmType
        Public P1H0 As P2ParmType
        Public P1H1 As P2ParmType
        Public Ratio As Double
        Public Rho As Double
        Public S1 As Double
        Public S2 As Double
        Public SD As Double

        Public TCrit As Double
        Public TestType As Integer
        Public ZCrit As Double
    End Structure

    <Serializable()>
    Public Structure PASSBioMeanType
        Public AlphaStr As String
        Public AltHypo As Integer
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public COType As Integer
        Public DecimalMeans As Integer
        Public DecimalPct As Integer
        Public DecimalRatio As Integer
        Public DecimalRptProbs As Integer
        Public DesignType As Integer
        Public Grouping As Integer
        Public HighMeans As Integer
        Public HortAxis As Integer
        Public LimitsEqual As Integer
        Public LowerLimitStr As String
        Public N1Str As String
        Public N2Str As String

        'this is used to define number of subjects in each treatment group
        Public Dropout As ArrayHelpers.DropoutType
        Public NRatio As Double
        Public P As PassStructures.PassPlotType
        Public Pct() As Integer 'ten percentage values are used in designs 1 & 2
        Public RefMeanStr As String
        Public Search As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public CVestr As String
        Public CVbstr As String
        Public SigmaStr As String
        Public Sigma1Str As String
        Public Sigma2Str As String
        Public CorrStr As String

        Public SolveFor As Integer
        Public Statement As Integer
        Public SType As Integer ' used to identify TOST procedure
        Public TestName As String
        Public TestName0 As String
        Public TestName1 As String
        Public TestType As Integer '=2 and ignored for non inferiority and superiority tests
        Public TrtMeanStr As String
        Public UpperLimitStr As String
        Public UseR As Integer
        Public SampleSizeType As Integer

        Public DecimalPower As Integer       'decimals to display power with
        Public DecimalAlpha As Integer       'decimals to display alpha with
        Public DecimalEquivLimits As Integer 'decimals to display Equiv Limits (D) with
        Public DecimalTrueDiff As Integer    'decimals to display true difference
        Public DecimalTrueRatio As Integer   'decimals to display true ratio with
        Public DecimalSD As Integer          'decimals to display SD
        Public DecimalCorr As Integer        'decimals to display R
        Public DecimalCOV As Integer         'decimals to display COV
        Public DecimalAllocRatio As Integer  'decimals to display allocation ratio with
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer  'decimals to display target power with

        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotEquivLimits As Integer
        Public DecimalPlotTrueDiff As Integer
        Public DecimalPlotTrueRatio As Integer
        Public DecimalPlotSD As Integer
        Public DecimalPlotCOV As Integer
        Public DecimalPlotAllocRatio As Integer
        Public DecimalPlotPercent1 As Integer
    End Structure

    <Serializable()>
    Public Structure PASSCAType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public K1 As Double
        Public K2 As Double
        Public K2Hold As Double
        Public N2Hold As Double
        Public CA20Hold As Double
        Public N1 As Double
        Public N2 As Double
        Public Phi As Double
        Public CA1 As Double
        Public CA20 As Double
        Public CA21 As Double

        Public Power As Double
        Public PowerTrial As Double
        Public DFlag As Integer
    End Structure

    <Serializable()>
    Public Structure PASSCompetingRisksType
        Public AccrualStr As String
        Public AlphaStr As String
        Public AltHypo As Integer
        Public BetaStr As String
        Public FollowupStr As String
        Public Grouping As Integer
        Public HortAxis As Integer

        'Hypothesis type string; 1 sided tests with H0:P1<=P2 will have label
        'H0:P1-P2>=0 (for example).
        Public Hypostr As String
        Public Loss As Double 'loss to follow up
        Public NStr As String
        Public UseR As Integer
        Public PropGrp1Str As String
        Public SolveFor As Integer

        Public EV1str As String     'Events of subject in treatment group per person-time
        Public EV2str As String       'Events of subject in placebo group per person-time
        Public CR1str As String
        Public CR2str As String

        ' Below are the inputs of Hazard Functions
        Public TimePeriod As Double
        Public Input_type As Integer

        Public Input_Ev1 As Double         ' rate1 from input.  To perform sample size calc
        Public Input_Ev2 As Double         ' rate2 from input.  To perform sample size calc
        Public Input_Cr1 As Double
        Public Input_Cr2 As Double

        ' Below are the output of the conditional PDF
        Public HazardRatio As Double        'The difference in the hazards between the two groups
        Public Lambda_ev1 As Double          'lamba1 = h1(t)/h2(t). --this is rexponent in the pf method for group 1 (treated group)
        Public Lambda_ev2 As Double          'lamba2 = h2(t)/h1(t). --this is rexponent in the pf method for group 2 (control group)
        Public Lambda_cr1 As Double
        Public Lambda_cr2 As Double

        Public Accrual As Double
        Public FollowUp As Double
        Public ProportionInGroup1 As Double
        ' Which reports to show.
        Public ShowNumericReport As Integer
        Public ShowDetail As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Statement As Integer

        'decimals used
        Public DecimalIncidences As Integer
        Public DecimalTimes As Integer
        Public DecimalP1 As Integer
        Public DecimalEvents As Integer
        Public DecimalRptProbs As Integer
        Public DecimalAlpha As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure PASSLogRankType
        Public AccrualStr As String
        Public AccrualTimeStr As String
        Public AccuralType As Integer
        Public AllocSFN As Integer
        Public AllocSFP As Integer
        Public AlphaStr As String
        Public AltHypo As Integer
        Public AltHypoDirection As Integer
        Public BetaStr As String
        Public d1Str As String
        Public d2Str As String
        Public DiffStr As String
        Public DiffLowerStr As String
        Public DiffUpperStr As String
        Public DropinStr As String
        Public EntryParm As Double 'variable to hold entry parm in progver 2, ie r,k etc
        Public EqualNs As Integer
        Public FollowupStr As String
        Public FollowUpTimeStr As String
        Public Gamma As Double
        Public AllocOut As Integer
        Public Grouping As Integer
        Public H2EqualH1 As Integer
        Public Haz1str As String
        Public Haz2Type As Integer
        Public Haz2str As String
        Public Haz2LowerStr As String
        Public Haz2UpperStr As String
        Public HiHaz As Integer
        Public HiHazStr As String
        Public HortAxis As Integer
        Public HR0Str As String
        Public HR1Str As String
        Public HRLowerStr As String
        Public HRUpperStr As String
        Public Hypostr As String
        Public HeteroInputType As Integer  ' Determines how the old ss for hetero kept were read in
        Public InputType As _LRType
        Public KStr As String
        Public Loss1 As Double
        Public Loss1str As String
        Public Loss2 As Double
        Public Loss2str As String
        Public MarginRatioStr As String
        Public MarginDeltaLowerStr As String
        Public MarginDeltaUpperStr As String
        Public MarginRatioLowerStr As String
        Public MarginRatioUpperStr As String
        Public MarginRateLowerStr As String
        Public MarginRateUpperStr As String
        Public NStr As String
        Public UseR As Integer
        Public SampleSizeType As Integer
        Public NonCompStr As String
        Public NumIntervals As Integer
        Public PropGrp1Str As String
        Public SearchLower As Integer
        Public Sides As Integer
        Public SolveFor As Integer
        Public Surv1str As String
        Public Surv2str As String
        Public TimePeriod As Double
        Public TotalTimeStr As String
        Public VEType As Integer
        Public VarType As Integer
        Public WtType As Integer    'Determines whether weights in output are used or not
        Public WtStr As String      'String holds weights from input in output
        Public ShowReports As Integer
        Public ShowReports1 As Integer  'show detailed statistical power report
        Public ShowDetail As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Statement As Integer
        Public DecimalEvents As Integer
        Public DecimalCOV As Integer
        Public DecimalDE As Integer
        Public DecimalM As Integer
        Public DecimalPev As Integer
        Public DecimalRho As Integer
        Public DecimalRptProbs As Integer   'decimals to display probabilities with
        Public DecimalRptProbs1 As Integer   'decimals to display probabilities with for detailed report
        Public DecimalHazRates As Integer
        Public DecimalHazRatio As Integer
        Public DecimalMargin As Integer
        Public DecimalMeans As Integer
        Public DecimalTimes As Integer
        Public DecimalAlpha As Integer
        Public DecimalPower As Integer   'decimals to display power 
        Public DecimalN As Integer
        Public DecimalK As Integer
        Public DecimalD As Integer
        Public DecimalOR As Integer
        Public DecimalP As Integer
        Public DecimalH As Integer
        Public DecimalV As Integer
        Public DecimalR As Integer
        Public DecimalPct As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure


    <Serializable()>
    Public Structure PASSMCCType
        Public P0str As String
        Public OddsRatioStr As String
        Public Corrstr As String
        Public AlphaStr As String
        Public BetaStr As String
        Public NStr As String
        Public MStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public Sides As Double
        Public R0str As String
        Public Dstr As String
        Public AStr As String
        Public TestType As Integer
        Public MaxIters As Double 'Max # of iterations allowed in convergence
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public BonferroniT As Integer

        Public Statement As Integer

        Public ShowReports As Integer
        Public ShowRef As Integer
        Public ShowDefs As Integer
        Public DecimalRptProbs As Integer   'decimals to display probabilities with

        'decimals to display means and M with
        Public DecimalMeans As Integer
        Public DecimalM As Integer

        Public DecimalPower As Integer 'decimals to display power with
        Public DecimalAlpha As Integer 'decimals to display Alpha with
        Public DecimalAlphaT As Integer 'decimals to display test adj. Alphas with
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure PASSP2TitleType
        Public T1 As String
        Public T2 As String
        Public T3 As String
        Public T4 As String
        Public T5 As String
        Public T6 As String
        Public T7 As String
        Public T7U As String
        Public T8 As String
        Public T9 As String
        Public T10 As String
        Public T11 As String
    End Structure

    <Serializable()>
    Public Structure PASSProp1aType
        Public Alpha As Double
        Public ActAlpha As Double
        Public Beta As Double
        Public BetaTrial As Double
        Public ProdRiskActual As Double
        Public ProdRiskTarget As Double
        Public ConsRiskActual As Double
        Public ConsRiskTarget As Double
        Public Finish As Integer
        Public iter As Integer
        Public N As Double
        Public NumTests As Integer
        Public Old1 As Double
        Public Old2 As Double
        Public PB As Double
        Public P0 As Double
        Public P01 As Double ' these two variables are to hold origional P values
        Public P02 As Double ' when printing Alpha
        Public P1 As Double
        Public P2 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public C As Double
        Public R0 As Double
        Public R01 As Double ' these hold origional r values when alpha is given as input
        Public R02 As Double
        Public T() As Prop1TestType
        Public V As Double
    End Structure

    <Serializable()>
    Public Structure Pass1WaySimType
        'holds averages of coefficients for available tests

        'these are used for summary detail, but short lead to probs
        'of errors in PASS.  Needed anyway so not added to PASS

        Public Alpha As Double
        Public Alpha1 As Double
        Public j As Integer
        Public Test As String
        Public TestPlotName As String
        Public NumTests As Integer
        Public TestType As Integer
        Public TestActive() As Integer
        Public TestName() As String
        Public TestName1() As String 'First name of the test
        Public TestName2() As String  'Second Name if test need another name,  e.g. Monte Carlo test
        Public Str_Renamed() As String

        Public AlphaStr As String
        Public BetaStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public NPatternStr As String
        Public Grps() As Integer
        Public Ri() As Double
        Public NGroups As Integer   'number of groups
        Public AltHypo As Integer   ' one or two sided test added alt hypo
        Public PUsed() As Integer
        Public CFlag As Integer 'hold flag on if correction for continuity is used
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer    'major variability was corrected in Power and Min
        Public Statement As Integer
        Public MinDiff As Double
        Public Used() As Integer    'Which combination has been used
        Public NumUsed As Integer   'How many combinations have been used ( C31 use 31-1=30)
        Public NumJs As Double
        Public NotesShown As Integer
        Public TimeShown As Integer

        ' These variables are added to hole Ho (null distribution) and H1 ( alternative) distibution
        Public H0Dist As String     'Null Distribution
        Public H1Dist As String     'Alternative Distribution
        Public Tm2 As Object        'rsquare in normal dist
        Public Con As AdjustmentModels.ContrastSpec         'used to display contrast for means
        Public PlotFlag As Integer          ' If 1 then ther is no need for regular plot
        Public RptTitle As String
        Public ShowReports As Integer
        Public ShowCI As Integer    '=1 to show ci's in rpt
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowDetail As Integer
        Public ShowER As Integer    'show expected ranks
        Public ShowIP As Integer    'show interaction plot
        Public ShowCompare As Integer
        Public ShowLC As Integer
        Public ShowComparePlots As Integer
        Public DecimalRptProbs As Integer   'decimals to display probabilities with

        'decimal specification for displaying means
        Public DecimalMeans As Integer
        'decimal specification for effect sizes
        Public DecimalES As Integer
        'decimal specification used to display significant digits for ratios
        Public DecimalRatio As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure PassArrayType
        Public ColFlag As Integer '=0 if mean and sigma, 1 for raw data
        Public N As Integer
        Public X() As Double
        Public Y() As Double
    End Structure

    <Serializable()>
    Public Structure PassCATrendType
        Public Mean() As Double
        Public Ri() As Double
        Public Ni() As Double
        Public Contrast() As Double
        Public Prop() As Double
        Public grp As String
    End Structure

    <Serializable()>
    Public Structure PassCorr2Type
        Public AlphaStr As String
        Public AltHypo As _AltHypo
        Public AltHypo2 As _AltHypo2
        Public AltHypoDirection As _AltHypoDirection2
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public Corr1str As String
        Public Corr2str As String
        Public Corr3str As String
        Public Corr4str As String
        Public Corr5str As String
        Public Corr6str As String
        Public CovMatInvalid As Boolean
        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalRptProbs As Integer
        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalCorrs As Integer  'decimals to display R-squares with
        Public DecimalRatio As Integer  'decimals to display ratio with
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        'decimals to display power plot points with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer

        'decimals to display R-squares plot points with
        Public DecimalPlotCorr As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        'Hypothesis type string; 1 sided tests with H0:r1<=r2 will have label
        'H0:r1-r2>=0 (for example).
        Public Hypostr As String
        Public N1Str As String
        Public N2Str As String
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType
        Public Search As Integer
        Public ShowDefs As Integer
        Public ShowReports As Integer
        Public ShowRef As Integer
        Public SolveFor As Integer '23 types
        Public Statement As Integer
        Public TestType As Integer
        Public NullCovCalcType As Integer
        Public UseR As Integer
        Public SampleSizeType As Integer

    End Structure

    <Serializable()>
    Public Structure PassExpo1Type
        Public Et0Theta As Integer
        Public Replacement As Integer
        Public Termination As Integer
        Public AltHypo As Integer
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer
        Public UseR As Integer
        Public SampleSizeType As Integer
        Public N1Str As String
        Public N2Str As String

        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowDetail As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer
        Public DecimalTime As Integer
        Public DecimalBound As Integer
        Public DecimalInfo As Integer
        'Exponential added 10-31-01
        Public DecimalPower As Integer      'decimals to display power with
        Public DecimalAlpha As Integer      'decimals to display alpha with
        Public DecimalThetas As Integer     'decimals to dis. CARs w/
        Public DecimalAllocRatio As Integer 'decimals to dis. alloc. ratio w/
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer

        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotThetas As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer


        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure PassLogRegType
        Public P0str As String
        Public P1Str As String
        Public BStr As String
        Public SStr As String
        Public P1orOR As Integer
        Public XType As Integer
        Public A1 As Double
        Public A2 As Double
        Public Phi As Double
        Public ORstr As String
        Public RSquaredstr As String
        Public UseR As Integer
        Public AlphaStr As String
        Public BetaStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public AltHypo As Integer
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer       'decimals to display probabilities with
        Public DecimalRptAlpha As Integer       'decimals to display alpha with
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure PassMATtest2Type
        Public Sim1 As PassStructures.ChildCount
        Public SType As Integer 'IF ANOVA then use SType to hold 1,2,3 for # levels
        Public Mean1Str As String
        Public Mean2Str As String
        Public Sigma1str As String
        Public Sigma2str As String
        Public CorrStr As String
        Public UseR As Integer
        Public SampleSizeType As Integer 'S for total, P for per group
        Public TestType As Integer
        Public TestName0 As String
        Public TestName1 As String
        Public TestName As String

        'missing data details
        Public HighMeans As Integer
        Public CC As Integer
        Public CC1 As Integer

        Public PrecStr As String
        Public Pstr As String
        Public P1Str As String
        Public RSquaredstr As String
        Public PopN As Double
        Public B0 As Double
        Public DiffStr As String
        Public SXstr As String
        Public SYstr As String
        Public Method As Integer
        Public AlphaStr As String
        Public BetaStr As String
        Public GeneNumStr As String
        Public TrueNumDiffStr As String
        Public NumDetectStr As String
        Public N1Str As String
        Public N2Str As String
        Public Dropout As ArrayHelpers.DropoutType
        Public SigmasKnown As Integer
        Public SigmasEqual As Integer
        Public PowerType As Integer ' 1 for mean 2 for sd
        Public PowerDetail As Integer ' 1 weaker, 2 average, 3 averagec
        Public AlphaType As Integer
        Public NsEqual As Integer
        Public AltHypo As Integer
        Public Nonparm As Integer
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer
        Public PowConverge As Double
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer       'decimals to display probabilities with
        Public DecimalMeans As Integer
        'decimal specification for displaying effect sizes
        Public DecimalES As Integer
        Public DecimalAlphaInd As Integer
        Public DecimalAlphaAll As Integer       'decimals to display alpha w/
        Public DecimalRatio As Integer
        Public DecimalTime As Integer
        Public DecimalBound As Integer
        Public DecimalInfo As Integer
        Public DecimalPower As Integer      'decimals to display power with
        Public DecimalAlpha As Integer      'decimals to display alpha with
        Public DecimalDiff As Integer
        Public DecimalFDR As Integer
        Public DecimalSD As Integer
        Public DecimalCorr As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer

        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotDiff As Integer
        Public DecimalPlotSD As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure PassP2CType
        Public ActAlpha As Double
        Public CondPower As Double
        Public ID As Integer
        Public M As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public P1 As Double
        Public P2 As Double
        Public Pm As Double
        Public PMAlpha As Double
        Public Power As Double
        Public Prob As Double
        Public TargetAlpha As Double

    End Structure


    <Serializable()>
    Public Structure PassP2Type
        Public NumTests As Integer
        Public T() As Prop1TestType
        Public AllocType As Integer
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As _AltHypo
        Public AltHypo2 As _AltHypo2
        Public AltHypoDirection As _AltHypoDirection2
        Public ApproxUsedForExact As Integer
        Public Beta As Double
        Public BetaStr As String
        Public CalcApproxPower As Integer
        Public ChActive As Integer    'translates if specific test is used to calculate alpha
        Public ChStr As String  'chisq, fisher or both
        Public ChType As Integer 'translates chstr to number
        Public CLStr As String  'used in EXACT POWER for class overlap

        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer
        Public ComputeAllTests As Integer

        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer         'decimals to display sample sizes with
        Public DecimalC As Integer         'decimals to display cluster size with
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer      'decimals to display power with
        Public DecimalAlpha As Integer      'decimals to display alpha with
        Public DecimalPsandDiffs As Integer 'decimals to dis. Pr1 w/
        Public DecimalRsandORs As Integer   'decimals to dis. RR or OR diff w/
        Public DecimalRatio As Integer      'decimals to display ratio with
        Public DecimalM As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalOther As Integer
        Public DecimalP As Integer      'decimals to display Pi with
        Public DecimalK As Integer      'decimals to display Class delta with
        Public DecimalK0 As Integer      'decimals to display Class delta with
        Public DecimalN As Integer      'decimals to display total sample size with
        Public DecimalRho As Integer    'decimals to display ICC with
        Public DecimalOr As Integer     'decimals to display Odds Ratio with
        Public DecimalDif As Integer    'decimals to display Diff with
        Public DecimalD As Integer      'decimals to display D with
        Public DecimalSD As Integer     'decimals to display Std Deviatons with
        Public DecimalCV As Integer
        Public DecimalCL As Integer
        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotProps As Integer
        Public DecimalPlotDiff As Integer
        Public DecimalPlotD_R_OR As Integer     'to display D, R or odds-ratio plot values with
        Public DecimalPlotRatio As Integer      'to display R:R in plot values with
        Public DecimalPlotOddsRatio As Integer  'decimals to display OR in plot values with
        Public DecimalPlotM As Integer
        Public DecimalPlotK As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotPercent1 As Integer
        Public DecimalPlotOther As Integer
        Public DecimalPlotCV As Integer
        Public DecimalPlotSD As Integer
        'Next variables added for running exact test in two sample proportions
        Public Df1 As Double
        Public Df2 As Double
        Public Epsilonstr As String
        Public EqualNs As Integer
        Public ExactTests As Integer
        Public F2 As Double
        Public ForceApprox As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public Hypostr0 As String
        Public HwStr As String
        Public InKType As Integer
        Public InType As Integer   'target is and CV or COV
        Public ICCstr As String
        Public K1Str As String
        Public K2Str As String
        Public KStr As String
        Public KType As Integer
        Public Lambda As Double
        Public M1Str As String
        Public M2Str As String

        Public MhStr As String
        Public MhType As Integer
        Public MaxNExactPower As Double
        Public N As Double
        Public N1Str As String
        Public N2Str As String
        Public NStr As String
        Public CMStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public NumDF As Double
        Public NumStrata As Integer
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType
        Public ParmType As Integer
        Public Power As Double
        Public PhType As Integer
        Public PhStr As String
        Public P10str As String
        Public P11str As String
        Public Prop1str As String
        Public Prop2str As String

        Public PropsEqual As Integer   'for Mantel's
        Public PropType As Integer

        'label PropType1,2, etc
        Public PropTypeLabel As String
        Public RelRisk As Integer   'pi2-pi1/pi1 vs pi2/pi1
        Public Rstr As String
        Public RhoStr As String
        Public SampleSizeType As Integer
        Public Search As Integer
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public ShowPowerAlphaReport As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer ' Up, down two sided Test
        Public UseR As Integer
        Public VEinput As Integer
        Public VE1str As String
        Public VE0str As String
        Public WhichTest As Integer
        Public ZeroMethod As Integer
        Public ZeroValue As Double

    End Structure

    <Serializable()>
    Public Structure PassProbitType
        Public AlphaStr As String
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public DecimalES As Integer     'decimals to display effect size with
        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalRptProbs As Integer
        Public Doses() As Double
        Public DoseStr As String
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Lethality() As Double
        Public LethalityStr As String
        Public Mean() As Double
        Public MinDiffStr As String

        'used with r to get n column
        Public Ni() As Double

        'used to get n string
        Public NumDoses As Integer
        Public NStr As String
        Public NCovStr As String
        Public P As PassStructures.PassPlotType
        Public Precision As Double
        Public Model As Integer     '1=Probit, 2=Logit, 3=Other Link Fn
        Public SumW As Double '(Sum of Weights) probably not needed

        'used to print different components separately.
        Public W() As Double
        Public Y() As Double
        Public RhoStr As String
        Public Ri() As Double
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SlopesStr As String
        Public DosesOrSlopes As Integer
        Public SolveFor As Integer
        Public Statement As Integer
    End Structure

    <Serializable()>
    Public Structure PassProp1Type
        Public ActName As String
        'parm1type typically equals theta1; otherwise, flag varies
        'according to type of combination of parms being used

        'We need to use the field PropTypeLabel to handle all the
        'variations in various categories of tests

        'mainstrctr holds a variety of summary results used in a variety
        'of procedures in the Prop1 category of tests

        'we need to write a general holds for most of the Title1 field
        'in the PASS Main strctr
        Public ParmStr As String
        Public MarginStr As String
        Public MarginName As String
        Public MarginName1 As String
        Public MarginNameS As String
        Public CalcApproxPower As Integer
        Public MaxNExactPower As Integer
        Public ApproxUsedForExact As Integer
        Public ComputeAllTests As Integer

        Public ParmType As Integer
        Public MarginType As Integer
        Public ParmName As String
        Public ParmNameS As String
        Public Prop0str As String
        Public Prop1str As String
        Public Se0Str As String ' Used for CrossSec
        Public Se1Str As String
        Public Se2Str As String
        Public Sp0Str As String
        Public Sp1Str As String
        Public PrevalenceStr As String
        Public PopN As Double
        Public WhichTest As Integer
        Public Known As Integer
        Public VScale As Integer

        Public UseR As Integer
        Public MStr As String
        Public Dstr As String
        Public SStr As String
        Public Rstr As String
        Public N1Str As String
        Public N2Str As String        'Used in new sample size procedures
        Public Dropout As ArrayHelpers.DropoutType
        Public SampleSizeType As Integer

        Public R1Str As String
        Public Mean1Str As String
        Public Mean2Str As String

        Public Sigmastr As String

        Public P21Str As String 'Used for Hellinger Dist.
        Public P12Str As String 'Used for Hellinger Dist.
        Public DiscordantStr As String
        ' for combining OR both Mathematic OR is portrayed by D Div., By 11 by 12 algebra
        ' Symbolicly OR is described by D for the Numerator and S for denominator, e.g. S=D-N/D
        Public OddsRatioStr As String
        Public DeltaStr As String
        'Make the solveFor integer=2 when both alpha and beta ar given as input and n is to be
        'solved For. otherwise make it = 1
        Public WhichParms As Integer
        Public ApproxN As Double
        Public Hortaxis1 As Integer
        Public Grouping1 As Integer
        Public SolveFor1 As Integer
        Public SolveForPid As Integer
        Public PowerFlag As Integer
        Public Wstr As String
        Public DFstr As String
        Public Corr0str As String
        Public Corr1str As String

        'persistent and buisiness structure names
        Public KStr As String
        Public AlphaStr As String
        Public BetaStr As String
        Public NStr As String
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public AltHypo As _AltHypo
        Public Hypostr As String
        Public Hypostr0 As String
        Public Search As Integer    'none, find power, find sample size
        Public AltHypo2 As _AltHypo2
        Public AltHypoDirection As _AltHypoDirection2

        Public WhichReports As Integer
        'report toggles
        Public ShowReports As Integer
        Public ShowPowerAlphaReport As Integer
        Public ShowDefs As Integer
        Public ShowCompare As Integer
        Public ShowRef As Integer

        Public Statement As Integer
        'decimal toggle default setting is currently -1 which invokes auto
        Public DecimalRptProbs As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalVars As Integer
        Public DecimalRatio As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotVar As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer

        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalPlotProps As Integer
        Public DecimalRptProps As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure PassProp2Type
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer       '=CC for test 1, used to identify 1st CIR test (Wald=0, CC=1)
        Public Corr1str As String
        Public Corr2str As String
        Public DecimalMeans As Integer      'decimals to display context of mean raw data
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalCorrs As Integer  'decimals to display R-squares with
        Public DecimalRatio As Integer  'decimals to display ratio with
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        'decimals to display power plot points with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer

        'decimals to display R-squares plot points with
        Public DecimalPlotCorr As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public Df1 As Double
        Public Df2 As Double
        Public Epsilonstr As String
        Public EqualNs As Integer
        Public ES As Double
        Public F2 As Double
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public Lambda As Double
        Public ModelType As Integer
        Public N As Double
        Public N1Str As String
        Public N2Str As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public NumDF As Double
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType
        Public ParmType As Integer
        Public Power As Double
        Public Prop1str As String
        Public Prop2str As String
        Public PropsEqual As Integer   'for Mantel's
        Public PropType As Integer

        'label PropType1,2, etc
        Public PropTypeLabel As String
        Public r As String
        Public R2() As Double
        Public R2AB As Double
        Public R2ABC As Double
        Public R2Str As String
        Public RelRisk As Integer   'pi2-pi1/pi1 vs pi2/pi1
        Public Search As Integer
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowReports As Integer
        Public ShowRef As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer
        Public TotalR12 As Double
        Public TotalR2 As Double
        Public UseR As Integer
        Public SampleSizeType As Integer
        Public WhichTest As Integer
        Public ZeroMethod As Integer
        Public ZeroValue As Double

    End Structure


    <Serializable()>
    Public Structure PassROC2Type
        Public AUC1str As String
        Public AUC2str As String
        Public AUCsEqual As Integer
        Public B As Double          'sd of gaussian binormal
        Public B1 As Double         'binormal SD of P parm.
        Public B2 As Double         'binormal SD of C parm.

        Public FPR1 As Double
        Public FPR2 As Double
        Public MaxIters As Integer
        Public AlphaStr As String
        Public BetaStr As String
        Public NdStr As String
        Public NcStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public SampleSizeType As Integer
        Public r As String
        Public CorrP As Double  'correlation parameter in n- and non-normal population; same in both
        Public CorrN As Double  'correlation parameter in non-Gaussian population
        Public UseR As Integer
        Public DataType As Integer      '1 for Binormal, 2 for noncentral T
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public AltHypo As Integer   'equals 1 if 1-sided, 2 if 2 sided
        Public EqualNs As Integer
        Public Hypostr As String
        Public NumVars() As Integer
        Public Alpha As Double
        Public Beta As Double
        Public Power As Double
        Public Search As Integer
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Statement As Integer
        Public DecimalRptProbs As Integer   'decimals to display probabilities with
        Public DecimalMeans As Integer     'decimals to display context of mean raw data

        'decimal specification for sample sizes
        Public DecimalPower As Integer       'decimals to display power with
        Public DecimalAlpha As Integer       'decimals to display alpha with
        Public DecimalAUCs As Integer        'decimals to dis. AUCs
        Public DecimalRatio As Integer       'decimals to display ratio with
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalPlotPower As Integer  'decimals to display power plot points with
        Public DecimalPlotAlpha As Integer

        'decimals to display range of diff plot points with
        Public DecimalPlotAUC As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure PassRndBlkType

        'Note that STATS can return mu, Sw, Sb, E2Sum, ESum, G1
        'if given the Powerfunc are they then by working backwards
        'did not have to set them. Also added DB1 and S2 to be returned

        Public A As Double
        ''' <summary>
        ''' Double() after the As keyword declares an array, the same as Alpha() As Double.
        ''' </summary>
        Public Alpha As Double()
        Public AlphaIn As Double
        Public Beta As Double()
        Public BetaIn As Double
        Public CovBar As Double
        Public DecimalEffectSize As Integer
        Public DecimalMeans As Integer

        'Decimals to display power and alpha with
        Public DecimalRptProbs As Integer
        Public DecimalTimes As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalBeta As Integer

        'Added new decimal for use in sample size plots
        Public DecimalN As Integer

        Public DecimalSM As Integer
        Public DecimalS As Integer      'Decimals to display sigma
        Public Dfs() As Double
        Public E2Sum As Double
        Public ECalc As Double
        Public Eigen() As Double
        Public Epsilon As Double
        Public ErrMsg As String
        Public ES() As Double
        Public ESum As Double
        Public Find As Integer
        Public G1 As Double
        Public Grouping As Integer
        Public GroupLab As String
        Public HortAxis As Integer
        Public IntLab As String
        Public Levels() As Integer
        Public Levels1 As Double
        Public Levels3 As Double
        Public MaxTimeDiff As Double
        ''' <summary>
        ''' Means and Vc are two-dimensional arrays. Like the other arrays in this type, they are
        ''' shared between copies made by assignment.
        ''' </summary>
        Public Means(,) As Double
        Public MeansIn() As Integer
        Public MeanVarsIn As String
        Public Model() As Integer
        Public MSB As Double
        Public MSBin As Double
        Public MSW As Double
        Public MSWin As Double

        'In earlier versions of the program N could be inputed as step 3 entries
        'A better way to input samples sizes in Mixed models is to specify
        'the sample sizes in the group sample design worksheet and make N fixed

        Public NStr As String   'Sample sizes will now be inputed as factors/terms
        Public Dropout As ArrayHelpers.DropoutType
        Public NTm As Integer
        Public NumTerms As Integer
        Public NumCells As Integer
        Public NumFactors As Integer
        Public NumVCVars As Integer
        Public Rho As Double
        Public Rho2 As Double
        Public S1In As String   'These are used in LBack
        Public S2In As String   'For Levels 2 and 3, sigma
        Public SArray() As Double
        Public SearchTerm As Integer
        Public SFirst As Double
        Public ShowCorr As Integer
        Public ShowDefs As Integer
        Public ShowES As Integer
        Public ShowNR As Integer
        Public ShowRef As Integer
        Public Sigma As Double
        Public SigmaB As Double
        Public SigmaIn As String
        Public SigmaM() As Double
        Public Sigmastr As String
        Public SigmaW As Double
        Public SLast As Double
        Public SolveFor As Integer
        Public SSteps As Double
        Public Statement As Integer
        Public SType As Integer
        ''' <summary>
        ''' Term holds one PassTermType per model term. Each of those holds its own Means array.
        ''' </summary>
        Public Term() As PassTermType
        Public TimeLab As String
        Public Tm() As Double
        Public TMetric As String
        Public V As Double
        Public VarBar As Double
        Public Vc(,) As Double  'holds the variance-covariance matrix for SC, RSM, LevelBack
        Public VCEigenNeg As Integer
        Public VCinMat(,) As Double
        Public VCType As Integer
        Public VCVars() As Integer
        Public VCVarsIn As String

        'to hold graph and plot data
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure PassTADType
        Public Sigmastr As String
        Public DeltaStr As String
        Public ParmType As _ParmType
        Public P1Str As String
        Public P2Str As String
        Public Search As Integer
        Public PhiStr As String
        Public MuStr As String
        Public RRStr As String
        Public TestType As Integer
        Public StatType As Integer
        Public N1Str As String
        Public N2Str As String

        'this is used to define number of subjects in each treatment group
        Public Dropout As ArrayHelpers.DropoutType
        Public AlphaStr As String
        Public BetaStr As String
        Public UseR As Integer
        Public NumRMstr As String   'Number of repeated measures
        Public RhoStr As String
        Public CovType As Integer
        Public Grouping As Integer
        Public HortAxis As Integer

        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public SolveFor As Integer
        Public Statement As Integer

        'decimals used in report
        Public DecimalRptAlphaRho As Integer
        Public DecimalRptBeta As Integer
        Public DecimalRptDS As Integer      'effect size

        'decimals used in plot
        Public DecimalPltAlphaRho As Integer
        Public DecimalPltDS As Integer

        Public DecimalPltBeta As Integer
        Public DecimalRptProbs As Integer  'decimals to display probabilities with
        Public DecimalES As Integer
        Public DecimalRptOR As Integer
        Public DecimalPltOR As Integer

        Public SampleSizeType As Integer
        Public DecimalRatio As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer

        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure PassTSimSeqType
        Public SimAlpha As Double
        ''' <summary>
        ''' Sim and Sim2 hold one SimulationMath.SimDataType per simulated entry. Both arrays are
        ''' shared between copies made by assignment.
        ''' </summary>
        Public Sim() As SimulationMath.SimDataType
        Public Sim2() As SimulationMath.SimDataType
        Public Test As String        'Displayed test on data entry
        Public TestPlotName As String 'verbose version of selected test
        Public NumTests As Integer
        Public TestType As Integer
        Public ParmType As _ParmType
        Public TestActive() As Integer
        Public TestName() As String
        Public TestName1() As String 'First name of the test
        Public TestName2() As String  'Second Name if test need another name,  e.g. Monte Carlo test
        Public Str_Renamed() As String

        Public NIMStr As String
        Public UseR As Integer
        Public SampleSizeType As Integer

        Public UseGrp1 As Integer
        Public UsePercents As Integer
        Public AlphaStr As String
        Public BetaStr As String
        Public N1Str As String
        Public N2Str As String

        Public AltHypo As Integer
        Public SolveFor As Integer

        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer

        Public InputType As _LRType
        Public ShowReports As Integer
        Public ShowSummary As Integer
        Public ShowCI As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowDetail As Integer
        Public ShowInputDetail As Integer
        Public ShowLookDetail As Integer
        Public ShowBoundary95CIs As Integer
        Public ShowCompare As Integer
        Public ShowComparePlots As Integer
        Public ShowBoundaryPlots As Integer
        Public DecimalRptProbs As Integer

        Public DecimalInfoPercent As Integer
        Public DecimalMeans As Integer
        Public DecimalNIMPercent As Integer

        Public DecimalES As Integer
        Public DecimalRatio As Integer
        Public DecimalTimes As Integer      'Times
        Public DecimalAvgTimes As Integer   'Avg Times
        Public DecimalAvgCounts As Integer  'Avg Counts
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalDiffs As Integer
        Public DecimalSD As Integer
        Public DecimalOther As Integer
        Public DecimalBoundaries As Integer

        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotMeans As Integer
        Public DecimalPlotSD As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public DecimalPlotProps As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

        '   For surv procedures srharlist, srsamlist
        Public AccrualStr As String
        Public AccrualTimeStr As String
        Public TotalTimeStr As String
        Public h1Str As String
        Public h2Str As String
        Public Loss1Str As String
        Public Loss2Str As String
        Public h2Type As Integer    'Determines if input HR or rate h2 is copied from h1
        Public NonComplianceRate1Str As String
        Public NonComplianceHazRate1Str As String
        Public NonComplianceRate2Str As String
        Public NonComplianceHazRate2Str As String
        Public NC1Copyh2 As Integer
        Public NC2Copyh1 As Integer
        Public TrtLossH0 As Integer
        Public TrtNoncomplianceH0 As Integer
        Public NCh1Start As Integer
        Public NCh2Start As Integer
        Public pexponent As Double      'power of time
        'scale paramater
        Public qexponent As Double
    End Structure

    <Serializable()>
    Public Structure PassTSimType
        Public SimAlpha As Double
        Public SimType As Integer       'simulation type: 1=large sample, 2=exact binomial, 3=resampling
        Public SimDist As _SimDist      'helps control which distribution is being used
        Public SimDistName As String    'string used to hold distribution name, in case simdist=.other
        Public Sim() As SimulationMath.SimDataType
        Public Sim2() As SimulationMath.SimDataType
        Public Trim_Renamed As Double   'holds the decimal amt to trim proportion from data as it's read in

        Public Test As String        'Displayed test on data entry
        Public TestPlotName As String 'verbose version of selected test
        Public NumTests As Integer
        Public TestType As Integer
        Public TestActive() As Integer
        Public TestName() As String
        Public TestName1() As String 'First name of the test
        Public TestName2() As String  'Second Name if test need another name,  e.g. Monte Carlo test
        Public EquivTestProc As Integer 'only applies to tost, converts to equiv test: origional values: 0=same, 1=farrington, 2=normamm
        Public Str_Renamed() As String

        Public UseR As Integer
        Public SampleSizeType As Integer
        Public SDType As Integer
        Public NormalType As Integer

        Public AlphaStr As String
        Public BetaStr As String
        Public M1Str As String
        Public M2Str As String
        Public M3Str As String
        Public N1Str As String
        Public N2Str As String     'Should be NStr and NAdj
        Public N3Str As String
        Public NBstr As String
        Public Dropout As ArrayHelpers.DropoutType

        Public AltHypo As Integer
        Public SolveFor As Integer

        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer

        Public ShowReports As Integer
        Public ShowCI As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowDetail As Integer
        Public ShowCompare As Integer
        Public ShowComparePlots As Integer
        Public DecimalRptProbs As Integer

        Public DecimalMeans As Integer      'sig digs for mu etc means
        Public DecimalES As Integer         'sig digs for effect size
        Public DecimalRatio As Integer      'sig digs for rho
        Public DecimalSigma As Integer      'sig digs for sigma
        Public DecimalM As Integer          'sig digs for means diff
        Public DecimalR As Integer          'sig digs for corr
        Public DecimalPower As Integer      'decimals to display power with
        Public DecimalAlpha As Integer      'decimals to display alpha with
        Public DecimalDiffs As Integer
        Public DecimalOther As Integer      'decimals to display other things with

        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotOther As Integer
        Public DecimalPlotMeans As Integer  'sig digs for mu etc means
        Public DecimalPlotSD As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer

        Public RptActive() As Integer
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public NumRptColumns As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure PassTermType
        ''' <summary>
        ''' Type is a reserved word, so the field name is bracketed.
        ''' </summary>
        Public [Type] As Integer
        Public Means() As Double
    End Structure

    <Serializable()>
    Public Structure PassThreeStageType
        Public AveN As Double       'average sample size
        Public Pet As Double        'probability of early termination
        Public PET1 As Double       'pet for mu
        Public PET2 As Double       'pet for 0
        Public N1 As Integer        'sample size produced by solution of x1
        Public N2 As Integer        'sample size produced by solution of x2
        Public N3 As Integer        'sample size produced by solution of x3
        Public R1 As Integer        'critical value for termination
        Public R2 As Integer        'critical value to end trial
        Public R3 As Integer        'more critical value for terminating trial
        Public TAlpha As Double     'final alpha when ending because x1>R3
        Public TBeta As Double      'final ebta when ending because x1>R3
        Public Ok As Integer        'indicates if trial failed based on x1

    End Structure

    <Serializable()>
    Public Structure PassTwoStageType
        Public AveN As Double   'average sample size ( in Fleming's method)
        Public Pet As Double    'probability of early termination
        Public N As Double      'max sample size both groups
        Public N1 As Double     'sample size in group 2 in stage 1
        Public r As Double      'ratio of expected success in p0 to p1 (see Simon & Fleming 1998)
        Public R1 As Double     'critical value to compare sum of successes in both groups
        Public TAlpha As Double
        Public TBeta As Double
        Public Ok As Integer        'indicates if trial failed based on x1
        Public iTSD As Integer  'indicates special rule for T, S, D
        Public OptType As Integer
    End Structure

    <Serializable()>
    Public Structure PilotProblemType
        Public Dropout As ArrayHelpers.DropoutType
        Public N As Double
        Public Pr As Double
        Public CL As Double
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Statement As Integer
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType

    End Structure

    <Serializable()>
    Public Structure PilotUCLType
        Public Dropout As ArrayHelpers.DropoutType
        Public CL As Double
        Public Np As Double
        Public Nm As Double
        Public Nt As Double
        Public Ra As Double
        Public Alpha As Double
        Public Power As Double
        Public Delta As Double
        Public SdPilot As Double
        Public SdMain As Double
        Public Mult As Double
        Public DF As Double

        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer

        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure Prop1TestType
        Public Active As Integer
        Public ActAlpha As Double
        Public ActAlphaL As Double
        Public ActAlphaU As Double
        Public Beta As Double
        Public BetaTrial As Double
        Public ForceApprox As Integer
        Public Name As String
        Public ShortName As String
        Public Power As Double
        Public PowerTrial As Double
        Public ZCalc As Double
        Public ZCalcL As Double
        Public ZCalcU As Double
        Public ZCrit As Double
    End Structure

    <Serializable()>
    Public Structure RM1WayDType
        Public Mean() As Double
        Public Ri() As Double 'r1,r2,r3----? for each strata
        Public Ni() As Double 'n1,n2,n3
        Public Contrast() As Double 'used to hold contrast
    End Structure

    <Serializable()>
    Public Structure RM1WayType
        Public AlphaStr As String
        Public AltHypo As Integer 'one(1) or two(2) sided test

        Public BetaStr As String
        Public C As PassStructures.PassChartType
        Public CFlag As Integer  'hold flag on if correction for continuity is used
        Public Contrast() As Double
        Public ContrastStr As String
        Public Corr(,) As Double
        Public DecimalES As Integer     'decimals to display effect size with
        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalRptProbs As Integer
        Public Grouping As Integer
        Public Gstr As String
        Public HortAxis As Integer

        Public Hs() As Double
        Public KStr As String       'number of rows
        'ANOVA number of rows hS matrix
        Public MStr As String       'Measure
        Public MCType_Renamed As Integer 'regression or ANOVA approach for multiple comparison
        Public Mean() As Double
        Public MeanStr As String
        Public MinDiffStr As String

        'Following three abstracted from PassSingleCase.  used to run simple Multiple Regression in Rm1way
        Public Ni() As Double 'array of group sample sizes
        Public NPatternStr As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public NWithin As Integer 'Original n
        Public NumMeans As Integer       'Original k
        Public NCovStr As String
        Public P As PassStructures.PassPlotType
        Public Precision As Double

        'Short name for R2 R^2
        Public R2Str As String
        Public RhoStr As String
        Public RhoType As Integer
        Public SR As SampleSizeCalc.ResultBlock
        Public TestType As Integer '=1 for all tests currently
        'Also useful for input of power from within
        Public V(,) As Double
        Public Ri() As Double
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SigmaMstr As String
        'Short name for R and r
        Public Sigmastr As String
        Public SmFlag As Integer ' flag for small sample size computation

        Public SolveFor As Integer  'power, sample size, or minimum true difference
        Public Statement As Integer
    End Structure

    <Serializable()>
    Public Structure RMContrastType
        Public Alpha As Double
        Public AltHypo As Integer
        Public CU As Double
        Public CVC As Double
        Public Delta As Double
        Public Dist As Double
        Public S As Double
        Public H As Double
        Public Sm2 As Double
        Public Rho As Double
        Public K As Double
        Public N As Double
        Public Power As Double
        Public PowerTrial As Double
        Public BetaTrial As Double
        Public M As Integer
        Public Mean() As Double
        Public Coef() As Double
        Public RhoType As Integer
        Public TestType As Integer
    End Structure

    <Serializable()>
    Public Structure RandSurvivalType
        Public IsHazardCols As Integer
        Public HazardVal As Double
        Public HazardColVals() As Double
        Public AccrualTime As Double
        Public TotalTime As Double
        Public AccrualPattern As Integer
        Public AccrualPatternColVals() As Double
        Public IsLossCols As Integer
        Public LossVal As Double
        Public LossColVals() As Double
        Public IsNCCols As Integer
        Public NCVal As Double
        Public NCColVals() As Double
        Public IsNCHazardCols As Integer
        Public NCHazardVal As Double
        Public NCHazardColVals() As Double
        Public NChStart As Integer

    End Structure


    <Serializable()>
    Public Structure RefIntType
        Public CLStr As String
        Public nStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public MEStr As String
        Public RefIntStr As String
        Public RefLmtStr As String
        Public Design As Integer
        Public B As Double
        Public RI As Double
        Public CL As Double
        Public MoE As Double
        Public N As Double
        Public Wcl As Double
        Public Wri As Double
        Public AlphaStr As String
        Public BetaStr As String

        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer

        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer
        Public DecimalTime As Integer
        Public DecimalBound As Integer
        Public DecimalInfo As Integer
        Public DecWidth As Integer
        Public DecRI As Integer
        Public DecCL As Integer
        Public DecME As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure RelIncSCCSAgeDetailType
        Public A As Double
        Public Alpha As Double
        Public AltHypo As Integer
        Public B As Double
        Public Beta As Double
        Public BetaTrial As Double
        Public CM As Double
        Public Estar As Double
        Public Finish As Integer
        Public iter As Integer
        Public J As Integer
        Public LogicType As Integer
        Public Lower As Double
        Public MaxIters As Integer
        Public N As Double
        Public Ns() As Double
        Public NumIntervals As Integer
        Public NumClusters As Double
        Public NumClustersC As Double  'rounded and rescaled num clusters
        Public NumSubjects As Double
        Public Old1 As Double
        Public Old2 As Double
        Public P0 As Double
        Public ParmDbl As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Rho As Double
        Public RoVal As Double
        Public SumEjRhoj As Double
        Public SumRRho As Double
        Public SumPs As Double
        Public Sigma As Double
        Public Tr As Double
        Public Upper As Double
    End Structure

    <Serializable()>
    Public Structure RelIncSCCSAgeHoldType
        Public AgeIntervals() As AgeIntervalType
        Public Detail As RelIncSCCSAgeDetailType
    End Structure

    <Serializable()>
    Public Structure RelIncSCCSAgeType
        Public NumTests As Integer
        Public T() As Prop1TestType
        Public Alpha As Double
        Public AlphaStr As String
        Public Beta As Double
        Public PowerStr As String
        Public C As PassStructures.PassChartType
        Public DecimalRptProbs As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalTr As Integer
        Public DecimalRo As Integer
        Public DecimalAgIL As Integer
        Public DecimalPEx As Integer

        Public Grouping As Integer
        Public HortAxis As Integer
        Public NNStr As String
        Public NumIntervals As Integer
        Public P As PassStructures.PassPlotType
        Public TrStr As String
        Public Rostr As String
        Public Search As Integer    'none, find power, find sample size
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer
        Public UseR As Integer
        Public WhichTest As Integer

    End Structure

    <Serializable()>
    Public Structure SCCSDetailType
        Public Alpha As Double
        Public Power As Double
        Public PowerTrial As Double
        Public N As Double
        Public Rho As Double
        Public R As Double

        Public AltHypo As Integer
        Public Finish As Integer
        Public iter As Integer
        Public k As Double
        Public LogicType As Integer
        Public Lower As Double
        Public MaxIters As Double
        Public Old1 As Double
        Public Old2 As Double
        Public ParmDbl As Double

        Public SolveFor As Integer  'power, sample size, prop1 or 2, or r2 (if simple case then solve r2 and N)

        Public T As Double
        Public Upper As Double
    End Structure

    <Serializable()>
    Public Structure SCCSType
        Public AlStr As String
        Public PwStr As String
        Public NNStr As String
        Public RoStr As String
        Public RRStr As String
        Public ThetaStr As String
        Public KStr As String
        Public Lm0inStr, Lm1inStr As String
        Public LinType As Integer
        Public AccType As Integer
        Public RhoToThetaPrec As Double
        Public AltHypo As Integer
        Public ThetaType As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public ThetaRhoVal() As Double
        Public RhoVal() As Double
        Public ThetaVal() As Double
        Public SearchLower As Integer
        Public Sides As Integer
        Public SolveFor As Integer
        Public T0 As Double
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public Statement As Integer
        Public DecimalPw As Integer
        Public DecimalAl As Integer
        Public DecimalE1 As Integer
        Public DecimalP1 As Integer
        Public DecimalRR As Integer
        Public DecimalHR As Integer
        Public DecimalMS As Integer
        Public DecimalSP As Integer
        Public DecimalK As Integer
        Public DecimalRa As Integer
        Public DecimalTime As Integer
        Public DecimalRo As Integer
        Public DecimalTheta As Integer
        Public RptActive() As Integer
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public NumRptColumns As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure SWCRTInType
        Public AlphaStr As String
        Public AltHypo As _AltHypo

        Public BetaStr As String
        Public DecimalPower As Integer       'decimals to display power with
        Public DecimalAlpha As Integer       'decimals to display alpha with
        Public DecimalPsandDiffs As Integer  'decimals to display Prev1 and Prev2 w/
        Public DecimalRsandORs As Integer    'decimals to display RR and OR diffs w/
        Public DecimalRatio As Integer       'decimals to display ratio with
        Public DecimalOther As Integer       'decimals to display other things with
        Public Decimal_m_Ave As Integer
        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotProps As Integer
        Public DecimalPlotRatio As Integer
        Public DecimalPlotOther As Integer
        Public DecimalPlot_m_Ave As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        'Hypothesis type string; 1 sided tests with H0:r1<=r2 will have label
        'H0:r1-r2>=0 (for example).
        Public Hypostr As String
        Public ProcType As Integer '=1 for the two types of SWCRT's
        Public DesignType As Integer '1 for cross-sectional, 2 for longitudinal, 3 for modified
        Public VarianceUsageType As Integer
        Public VarianceCalcType As Integer
        Public ClustVarInputType As Integer
        Public ClustVarCalcType As Integer
        Public ICCstr As String
        Public SDstr As String
        Public COVstr As String
        Public T_K_S_Str As String
        Public ClusterSizeEntryType As Integer
        Public DesignEntryType As Integer
        Public M_mStr As String
        Public R_T_S_Str As String
        Public MaxCustomTries As Integer
        Public CustomDesignPatternType As Integer
        Public DesignPatternTypeOut As Integer
        Public P As PassStructures.PassPlotType
        Public ParmType As Integer
        Public Mu1_EffectSizeStr As String
        Public Mu2str As String
        Public Search As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public ShowDetail As Integer
        Public ShowDesignPatternMatrix As Integer
        Public DesignPatternMatrix(,) As Double
        Public DesignPatternMatrixCompute(,) As Double
        Public SolveFor As Integer
        Public Statement As Integer
        Public UseR As Integer
    End Structure

    <Serializable()>
    Public Structure SWCRTType
        Public Alpha As Double
        Public AltHypo As _AltHypo
        Public Beta As Double 'nondesign
        Public BetaTrial As Double

        Public ICC As Double
        Public COV As Double
        Public K As Double
        Public T As Double
        Public S As Double
        Public R As Double
        Public m_ave As Double       'average of average cluster size * number of clusters in each sequence step
        Public M_total As Double       'total number of clusters in all treatment and control groups combined
        Public N As Double
        Public P1 As Double
        Public P2 As Double
        Public M1 As Double
        Public M2 As Double
        Public R1 As Double 'Creatine clearance
        Public R2 As Double
        Public Diff As Double
        Public Ratio As Double
        Public OddsRatio As Double
        Public Sigma1 As Double
        Public Sigma2 As Double
        Public Tau_Squared As Double 'Used for ICC estimation
        Public SigmaY_Squared As Double 'SD of Y
        Public SigmaW_Squared As Double 'SD of W scale
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double

    End Structure


    <Serializable()>
    Public Structure SWDetailType
        Public DesignPatternMatrix(,) As Double
        Public DesignPatternTypeOut As Integer
        Public Oh() As Object
    End Structure

    <Serializable()>
    Public Structure Sens1PType
        Public Alpha As Double
        Public ActAlpha As Double
        Public ActAlphaSp As Double
        Public Beta As Double
        Public BetaTrial As Double
        Public BetaTrialSp As Double
        Public Finish As Integer
        Public iter As Integer
        Public N As Double
        Public N1 As Double
        Public N2 As Double
        Public NumTests As Integer
        Public Old1 As Double
        Public Old2 As Double
        Public P0 As Double
        Public P01 As Double
        Public P02 As Double
        Public P1 As Double
        Public P2 As Double
        Public Prev As Double
        Public Power As Double
        Public PowerTrial As Double
        Public PowerTrialSp As Double
        Public R0 As Double
        Public R0Sp As Double
        Public R01 As Double 'r values when alpha is given
        Public R02 As Double
        Public R01Sp As Double
        Public R02Sp As Double
        Public Se0 As Double
        Public Se1 As Double
        Public Sp0 As Double
        Public Sp1 As Double
        Public T() As Sens1TestType
        Public TSp() As Sens1TestType
        Public V As Double
    End Structure

    <Serializable()>
    Public Structure Sens1SubType
        'holds averages of coefficients for available tests

        'these are used for summary detail, but short lead to probs
        'of errors in PASS.  Needed anyway so not added to PASS
        Public Alpha As Double
        Public ActAlpha As Double
        Public AltHypo As Integer
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public N As Double
        Public NumTests As Integer
        Public PopN As Double
        Public P0 As Double
        Public P1 As Double
        Public Prev As Double
        Public Power As Double
        Public PowerTrial As Double
        Public R0 As Double
        Public R01 As Double
        Public R02 As Double
        Public T() As Sens1TestType
        Public WhichTest As Integer

    End Structure

    <Serializable()>
    Public Structure Sens1TestType
        Public Active As Integer
        Public ActAlpha As Double
        Public ActAlphaL As Double 'for exact tests
        Public ActAlphaU As Double
        Public Beta As Double 'nondesign
        Public BetaTrial As Double
        Public ForceApprox As Integer
        Public Name As String
        Public ShortName As String
        Public Power As Double
        Public PowerTrial As Double
        Public ZCalc As Double
        Public ZCalcL As Double
        Public ZCalcU As Double
        Public ZCrit As Double
    End Structure

    <Serializable()>
    Public Structure Sens1Type
        Public AlphaStr As String
        Public AltHypo As Integer
        Public AltHypoSp As Integer
        Public BetaStr As String
        Public Grouping As Integer
        Public GroupingSp As Integer
        Public HortAxis As Integer
        Public HortAxisSp As Integer
        Public Hypostr As String
        Public HypostrSp As String
        Public PrevalenceStr As String
        Public PopN As Double '"Population" size
        Public PowerFlag As Integer 'Lets PASS know if Alpha or Beta were specified or solved for
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public SolveFor As Integer
        Public SolveForSp As Integer
        Public Se0Str As String
        Public Se1Str As String
        Public Sp0Str As String
        Public Sp1Str As String
        Public Search As Integer
        Public WhichTest As Integer

        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        'Used to toggle sensitivity and specificity plots
        'Needed qsince we use the M-W-W procedure
        Public ShowSensitivityPlot As Integer
        Public ShowSpecificityPlot As Integer
        Public Statement As Integer
        Public DecimalRptProbs As Integer   'decimals to display probabilities with
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public C As PassStructures.PassChartType
        Public PSe As PassStructures.PassPlotType
        Public PSp As PassStructures.PassPlotType
    End Structure


    <Serializable()>
    Public Structure Sens2CType
        Public Alpha As Double
        Public AltHypo As Integer
        Public ApproxN As Double 'to test
        Public Beta As Double
        Public BetaTrial As Double
        Public Diff As Double
        Public Dis As Double
        Public Finish As Integer
        Public Iter As Integer
        Public j As Integer
        Public N As Double
        Public NN As Double
        Public OddsRatio As Double

        Public Old1 As Double
        Public Old2 As Double
        Public P00 As Double
        Public P01 As Double
        Public P10 As Double
        Public P11 As Double
        Public Power As Double
        Public PowerTrial As Double
        Public Prevalence As Double
        Public Se1 As Double
        Public Se2 As Double
        Public CalcApproxPower As Integer
        Public ApproxUsedForExact As Integer
    End Structure

    <Serializable()>
    Public Structure Sens2PType
        Public Alpha As Double
        Public AltHypo As Integer
        Public Beta As Double
        Public BetaTrial As Double
        Public Difference As Double
        Public ICC As Double
        Public K1 As Double
        Public MM1 As Double
        Public K2 As Double
        Public MM2 As Double
        Public M As Double
        Public M1 As Double
        Public M2 As Double
        Public N As Double
        Public N1 As Double
        Public N2 As Double

        Public Nd As Double
        Public N1d As Double
        Public N2d As Double
        Public NRatio As Double
        Public OddsRatio As Double
        Public P1 As Double
        Public P2 As Double
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public Prevalence As Double
        Public P1H0L As P2ParmType
        Public P1H0U As P2ParmType
        Public P1H0 As P2ParmType
        Public P1H1 As P2ParmType
        Public Ratio As Double
        Public TCrit As Double
        Public ZCrit As Double
    End Structure

    '===========Sens2 Type ==========
    <Serializable()>
    Public Structure Sens2Type
        Public NumTests As Integer
        Public T() As Sens1TestType
        Public Alpha As Double
        Public AlphaStr As String
        Public AltHypo As Integer
        Public ApproxUsedForExact As Integer
        Public Beta As Double
        Public BetaStr As String
        Public CalcApproxPower As Integer
        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer
        Public ComputeAllTests As Integer

        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer     'decimals to display sample sizes with
        Public DecimalRptProbs As Integer

        Public DecimalPower As Integer  'decimals to display power with
        Public DecimalAlpha As Integer  'decimals to display alpha with
        Public DecimalPrev As Integer   'decimals to display prevalence with
        Public DecimalSens As Integer       'decimals to display sensitivity (or specificity) with
        Public DecimalRatio As Integer  'decimals to display ratio with
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        'decimals to display power plot points with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer

        'decimals to display range of diff plot points with
        Public DecimalPlotPrev As Integer
        Public DecimalPlotSens As Integer       'for skew test
        Public DecimalPlotRatio As Integer
        Public DecimalPlotPercent1 As Integer
        Public Df1 As Double
        Public Df2 As Double
        Public Epsilonstr As String
        Public EqualNs As Integer
        Public ExactTests As Integer
        Public F2 As Double
        Public ForceApprox As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public K1Str As String
        Public K2Str As String
        Public Lambda As Double
        Public M1Str As String
        Public M2Str As String
        Public MaxNExactPower As Double
        Public N As Double
        Public N1Str As String
        Public N2Str As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public NumDF As Double
        Public NumStrata As Integer
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType
        Public ParmType As Integer
        Public Power As Double
        Public PrevStr As String
        Public Prop1str As String
        Public Prop2str As String
        Public PropsEqual As Integer   'for Mantel's
        Public PropType As Integer
        'label PropType1,2, etc
        Public PropTypeLabel As String
        Public RelRisk As Integer   'pi2-pi1/pi1 vs pi2/pi1
        Public Rstr As String
        Public Search As Integer
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer
        Public UseR As Integer
        Public SampleSizeType As Integer
        Public WhichTest As Integer
        Public ZeroMethod As Integer
        Public ZeroValue As Double

    End Structure


    ''' <summary>
    ''' Group sequential boundaries and spending values. Each look-indexed array is shared between
    ''' copies made by assignment.
    ''' </summary>
    <Serializable()>
    Public Structure SequentialParmsType
        Public BetaSearchIncrement As Double
        Public LastLookMaxIters As Integer
        Public NumLooks As Integer
        Public N1Subs() As Integer
        Public N2Subs() As Integer
        Public LookType() As Integer
        Public Props() As Double
        Public SimpleOrCustom As Integer
        Public FutFlag As Integer
        Public EarlyFinishFlag As Integer
        Public AlphaSpendingFunc As Integer
        Public AlphaC As Double
        Public AlphaPercents() As Double
        Public Alphab() As Double
        Public AlphabCum() As Double
        Public AlphaSpent() As Double
        Public AlphaSpentCum() As Double
        Public nalphab As Integer
        Public Zb() As Double
        Public ZbU() As Double
        Public ZbL() As Double
        Public ZbActualCL() As Double
        Public nzb As Integer
        Public OneMinusAlphaInc() As Double  'used for futility boundaries
        Public OneMinusAlphaCum() As Double
        Public TypeOfFutBoundary As Integer
        Public NumFutSkipped As Integer
        Public FutBoundariesUsing As Integer
        Public BetaSpendingFunc As Integer
        Public BetaC As Double
        Public BetaPercents() As Double
        Public Betaa() As Double
        Public BetaaCum() As Double
        Public BetaSpent() As Double
        Public BetaSpentCum() As Double
        Public nbetaa As Integer
        Public Za() As Double
        Public ZaU() As Double
        Public ZaL() As Double
        Public ZaActualCL() As Double
        Public nza As Integer
        Public PowerInc() As Double  'used for futility boundaries
        Public PowerCum() As Double
        Public TimeSubs() As Double
    End Structure

    <Serializable()>
    Public Structure SimonsBestDetailType
        Public G As Integer
        Public Ni As Double
        Public Nt As Double
        Public P0 As Double
        Public P1 As Double
        Public Pr As Double
        Public ActualPr As Double
        Public Diff As Double
        Public Old1 As Double
        Public Old2 As Double
        Public Finish As Integer
        Public Iter As Integer
        Public P1InputType As Integer
    End Structure

    <Serializable()>
    Public Structure SimonsBestType
        Public ProbStr As String
        Public P0Str As String
        Public DStr As String
        Public NiStr As String
        Public GStr As String
        Public TestType As Integer
        Public AltHypo As Integer
        Public SolveFor As Integer
        Public SolveType As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer
        Public P1InputType As Integer
        Public RptNumber As Integer
        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer
        Public DecimalTime As Integer
        Public DecimalBound As Integer
        Public DecimalInfo As Integer
        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
        Public J(,,,,) As SampleSizeCalc.IndexHolder
        Public RptActive() As Integer
        Public NumRptColumns As Integer

    End Structure

    <Serializable()>
    Public Structure SingleCaseType
        Public C As PassStructures.PassChartType
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Search As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public AltHypo As Integer
        Public Sides As Integer
        Public Alpha As Double
        Public M As Double
        Public Delta As Double
        Public KM2 As Integer
        Public KMN2 As Integer
        Public N As Double
        Public K As Double
        Public Phi As Double
        Public Rho As Double
        Public Tau2 As Double
        Public Sig2 As Double
        Public ParamA As Double
        Public ParamB As Double
        Public CorrCoef As Double
        Public HazardRate As Double
        Public Lambda As Double  'Diff/true D
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowReports As Integer
        Public ShowRef As Integer
        Public SolveFor As Integer
        Public Statement As Integer
    End Structure

    <Serializable()>
    Public Structure StrataType
        Public Frac As Double  'should be SA
        Public N As Double
        Public N1 As Double
        Public N2 As Double     'N1, N2 for WR. Other than WR should be added as N0 and N1.
        Public R1 As Double     'these two (R1, R2) are vs P1 and P2 were usually for 2 sample problems as in CREvrt
        Public R2 As Double
        Public NStrata As Integer
        Public iSet As Integer
        Public jStrata As Integer
        Public MStrata As Integer   'M is M10 or M11, strata vs strata.
        Public P1 As Double
        Public P2 As Double
        Public NMean As Double

        Public NCV As Double
        Public NSD As Double

        Public NumClusters As Double
        Public NumClustersC As Double 'rounded num clusters for use with sample size
        Public NumSubjects As Double
        Public SDorCVflag As Integer
        Public P10 As Double
        Public P11 As Double
        Public CC As Integer
        Public Tj As Double
        Public Sj As Double
        Public Grp As Integer
        Public First As Integer
        Public W As Double
    End Structure


    <Serializable()>
    Public Structure StrataWMWType
        Public i1 As Integer
        Public i2 As Integer
        Public i3 As Integer
        Public i4 As Integer
        Public i5 As Integer
        Public i6 As Integer
        Public i7 As Integer
        Public i8 As Integer
        Public ALval() As Double
        Public GAPval() As Double
        Public Nval() As Double
        Public N0val() As Double
        Public N1val() As Double
        Public N2val() As Double
        Public P1val() As Double
        Public PWval() As Double
        Public SAPval() As Double
        Public RptActive() As Integer
        Public SAPnType As Integer
        Public SAPpType As Integer
        Public SAPType As Integer
        Public GAPnType As Integer
        Public GAPpType As Integer
        Public GAPType As Integer
        Public P1Type As Integer
        Public N1Type As Integer
        Public N2Type As Integer
        Public NumSets As Integer
        Public NumStrata As Integer
        Public SetRow() As Integer
        Public SetNumStrata() As Integer
        Public P1Set() As Double
        Public P1Strata() As Double
        Public GAPSet() As Double
        Public GAPStrata() As Double
        Public SAPSet() As Double
        Public SAPStrata() As Double
        Public N1Set() As Double
        Public N1Strata() As Double
        Public N2Set() As Double
        Public N2Strata() As Double
        Public NhSet() As Double
        Public NhStrata() As Double
        Public iError As Integer
        Public iErrMsg As String
        Public FootnoteChar() As String
        Public iFN As Integer
        Public FN_N1 As String
        Public FN_N2 As String
        Public FN_Rh As String
        Public FN_Nh As String
        Public FN_PN1 As String
        Public FN_P1h As String
        Public AltHypo As Integer
        Public ALstr As String
        Public C As PassStructures.PassChartType

        Public DecimalN As Integer
        Public DecimalPower As Integer
        Public DecimalAlpha As Integer
        Public DecimalRatio As Integer
        Public DecimalStratProp As Integer
        Public DecimalPctN1 As Integer
        Public DecimalP1h As Integer
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotP1h As Integer
        Public DecimalPlotPctN1 As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public PWstr As String
        Public SAPinType As Integer
        Public MaxNExactPower As Double
        Public N As Double
        Public N0 As Double
        Public N1Str As String
        Public N2Str As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public P As PassStructures.PassPlotType
        Public ParmType As Integer
        Public Power As Double
        Public P1str As String
        Public SampleSizeType As Integer
        Public Search As Integer
        Public ShowDetails As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public SolveFor As Integer
        Public Statement As Integer
    End Structure

    <Serializable()>
    Public Structure Surv2Type
        Public Time As Double
        Public Event1Censor0 As Integer 'length of time a patient survived, start to event or termination
        Public Group As Integer     'which group (1=1, 2=2, 3=3) a subject is in.

    End Structure

    <Serializable()>
    Public Structure SurvSummaryType
        Public Time As Double
        Public Y1 As Integer
        Public d1 As Integer
        Public Y2 As Integer
        Public d2 As Integer
        Public Y As Integer
        Public d As Integer
        Public Weight As Double
        Public Diff As Double
        Public Sigma2 As Double
    End Structure

    <Serializable()>
    Public Structure SurvivalSimSummary
        Public N1used As Double
        Public N2used As Double
        Public Events1 As Double
        Public Events2 As Double
        Public CumTime1 As Double
        Public CumTime2 As Double
    End Structure

    <Serializable()>
    Public Structure SurvivalType
        Public StartTime As Double
        Public SurvTime As Double  'formerly AbsTime
        Public Event1Censor0 As Integer
    End Structure

    <Serializable()>
    Public Structure UCLSDType
        Public Dropout As ArrayHelpers.DropoutType
        Public CL As Double
        Public M As Double
        Public DF As Double
        Public Mn As Double

        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer
        Public Search As Integer
        Public Statement As Integer

        Public ShowReports As Integer
        Public ShowDefs As Integer
        Public ShowDetail As Integer
        Public ShowRef As Integer
        Public DecimalRptProbs As Integer
        Public DecimalMeans As Integer
        Public DecimalES As Integer
        Public DecimalRatio As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure VEDetailType
        Public Alpha As Double
        Public Beta As Double
        Public BetaTrial As Double
        Public Ecode As Integer
        Public Finish As Integer
        Public H1 As Double
        Public H0 As Double
        Public iter As Integer
        Public j As Integer
        Public N1 As Double
        Public N2 As Double
        Public Old1 As Double
        Public Old2 As Double
        Public P11 As Double
        Public P10 As Double
        Public P2 As Double
        Public ParmType As Integer
        Public Power As Double
        Public PowerTrial As Double
        Public TCrit As Double
        Public UseR As Integer
        Public VE0 As Double
        Public VE1 As Double
        Public VEinput As Integer
        Public ZCrit As Double

    End Structure

    <Serializable()>
    Public Structure VEType
        ''' <summary>
        ''' Dim in a Structure declares a Public field, so NumTests is as visible as the other
        ''' fields.
        ''' </summary>
        Dim NumTests As Integer
        ''' <summary>
        ''' This is the same as T() As Prop1TestType: an array with one element per test.
        ''' </summary>
        Public T As Prop1TestType()

        Public AllocType As Integer
        Public Alpha As Double
        Public AltHypo As _AltHypo
        Public AltHypo2 As _AltHypo2
        Public AltHypoDirection As _AltHypoDirection2

        Public ApproxUsedForExact As Integer
        Public Beta As Double
        Public CalcApproxPower As Integer
        Public ChActive As Integer  'translates if specific test is used to calculate alpha
        Public ChStr As String
        Public ChType As Integer
        Public CLStr As String  'used in EXACT POWER for class overlap

        Public C As PassStructures.PassChartType
        Public CC As Integer
        Public CC1 As Integer
        Public ComputeAllTests As Integer

        Public DecimalMeans As Integer     'decimals to display context of mean raw data
        Public DecimalNs As Integer        'decimals to display sample sizes with
        Public DecimalRptProbs As Integer   'decimals to display probabilities with
        'decimals to display context of mean raw data
        Public DecimalPower As Integer        'decimals to display power with
        Public DecimalAlpha As Integer        'decimals to display alpha with
        Public DecimalPsandDiffs As Integer   'decimals to dis. Pr1 w/
        Public DecimalRsandORs As Integer     'decimals to dis. RR or OR diff w/
        Public DecimalRatio As Integer        'decimals to display ratio with
        Public DecimalM As Integer
        Public DecimalPercent As Integer
        Public DecimalTargetPower As Integer
        Public DecimalOther As Integer
        Public DecimalP As Integer      'decimals to display Pi with
        Public DecimalK As Integer      'decimals to display Class delta with
        Public DecimalK0 As Integer      'decimals to display Class delta with
        Public DecimalN As Integer      'decimals to display total sample size with
        Public DecimalRho As Integer    'decimals to display ICC with
        Public DecimalOr As Integer     'decimals to display Odds Ratio with
        Public DecimalDif As Integer    'decimals to display Diff with
        Public DecimalD As Integer      'decimals to display D with
        Public DecimalSD As Integer     'decimals to display Std Deviatons with
        Public DecimalCV As Integer

        Public DecimalCL As Integer
        'decimals to display plot axis values with
        Public DecimalPlotPower As Integer
        Public DecimalPlotAlpha As Integer
        Public DecimalPlotProps As Integer
        Public DecimalPlotDiff As Integer
        Public DecimalPlotD_R_OR As Integer     'to display D, R or odds-ratio plot values with
        Public DecimalPlotRatio As Integer      'to display R:R in plot values with
        Public DecimalPlotOddsRatio As Integer  'decimals to display OR in plot values with
        Public DecimalPlotM As Integer
        Public DecimalPlotK As Integer
        Public DecimalPlotRho As Integer
        Public DecimalPlotPercent1 As Integer
        Public DecimalPlotOther As Integer
        Public DecimalPlotCV As Integer
        'Next variables added for running exact test in two sample proportions
        Public Df1 As Double
        Public Df2 As Double
        Public Epsilonstr As String
        Public EqualNs As Integer
        Public ExactTests As Integer
        Public F2 As Double
        Public ForceApprox As Integer
        Public Grouping As Integer
        Public HortAxis As Integer
        Public Hypostr As String
        Public Hypostr0 As String
        Public HwStr As String
        Public InKType As Integer
        Public ICCstr As String
        Public K1Str As String
        Public K2Str As String
        Public KStr As String
        Public KType As Integer
        Public Lambda As Double
        Public M1Str As String
        Public M2Str As String

        Public MhStr As String
        Public MhType As Integer
        Public MaxNExactPower As Double
        Public N As Double
        Public N1Str As String
        Public N2Str As String
        Public NStr As String
        Public Dropout As ArrayHelpers.DropoutType
        Public NumDF As Double
        Public NumStrata As Integer
        Public NumVars() As Integer
        Public P As PassStructures.PassPlotType
        Public ParmType As Integer
        Public Power As Double
        Public PhType As Integer
        Public PhStr As String
        Public P10str As String
        Public P11str As String
        Public Prop1str As String
        Public Prop2str As String

        Public PropsEqual As Integer   'for Mantel's
        Public PropType As Integer

        'label PropType1,2, etc
        Public PropTypeLabel As String
        Public RelRisk As Integer   'pi2-pi1/pi1 vs pi2/pi1
        Public Rstr As String
        Public RhoStr As String
        Public SampleSizeType As Integer
        Public Search As Integer
        Public ShowCompare As Integer
        Public ShowDefs As Integer
        Public ShowRef As Integer
        Public ShowReports As Integer
        Public ShowPowerAlphaReport As Integer
        Public SolveFor As Integer
        Public Statement As Integer
        Public TestType As Integer ' Up, down two sided Test
        Public UseR As Integer
        Public VEinput As Integer
        Public VE1str As String
        Public VE0str As String
        Public WhichTest As Integer
        Public ZeroMethod As Integer
        Public ZeroValue As Double
    End Structure


    <Serializable()>
    Public Structure WilcoxonType
        Public AltHypo As Integer
        Public Z As PassStructures.Hypo2Type
        Public zcc As PassStructures.Hypo2Type
        Public HypoProb As Object
        Public SumRanks As Object
        Public NumTieSets As Object
        Public NumZeros As Object
        Public Numlowers As Object
        Public Numuppers As Object
        Public MeanRanks As Object
        Public StddevRanks As Object
        Public Multiplicity As Object
        Public BinomProb As PassStructures.Hypo2Type
        Public ZProb As PassStructures.Hypo2Type
        Public ZccProb As PassStructures.Hypo2Type
        Public ExactProb As PassStructures.Hypo2Type

    End Structure

    <Serializable()>
    Public Structure WinRatioStrataType
        Public FlagSA As Integer
        Public FlagNh As Integer
        Public FlagSC As Integer
        Public FlagPW As Integer
        Public FlagWR As Integer
        Public FlagWt As Integer
        Public InWts As Integer
        Public InPctG1 As Integer
        Public InWR As Integer
        Public KPwinFlag As Integer
        Public KWRFlag As Integer
        Public KFlag As Integer

        Public sSA() As Double
        Public sNh() As Double
        Public sSC() As Double
        Public sPW() As Double
        Public sWR() As Double
        Public sWt() As Double
        Public NStrata() As Integer
        Public NumStrata As Integer
        Public PctG1 As Double

        Public Sides As Double
        Public MaxIters As Double
        Public SolveFor As Integer
        Public HortAxis As Integer
        Public Grouping As Integer

        Public NumSet() As Integer
        Public NumActiveSets As Integer
        Public ActiveSet() As Integer
        Public NumGroups As Integer

        Public WhichTest As Integer
        Public ParmType As Integer
        Public AltHypo As Integer
        Public Dropout As ArrayHelpers.DropoutType

        Public Statement As Integer

        Public ShowReports As Integer
        Public ShowRef As Integer
        Public ShowDefs As Integer
        Public ShowDetailRpt As Integer
        Public DecimalPower As Integer
        Public DecimalPowerTarget As Integer
        Public DecimalAlpha As Integer
        Public DecimalAlloc As Integer

        Public C As PassStructures.PassChartType
        Public P As PassStructures.PassPlotType
    End Structure

    <Serializable()>
    Public Structure WinRatioStrataValType
        Public Alpha() As Double
        Public Power() As Double
        Public N() As Double
        Public Nh() As Double
        Public Ptie() As Double
        Public PctN1() As Double
        Public KpKw() As Double

    End Structure

    <Serializable()>
    Public Structure WinsorType
        'types for computing Winsorized mean & stddev.
        Public N As Integer
        Public G As Integer
        Public H As Integer
        Public WMean As Double
        Public TMean As Double
        Public SD As Double
        Public SumT As Double
        Public SumW As Double
        Public Ss As Double
    End Structure

#End Region

#Region "Structures moved from Routines"

    ''' <summary>
    ''' This type has no Serializable attribute. Placing it in a graph that is serialized makes the
    ''' runtime serializer throw SerializationException.
    ''' </summary>
    Public Structure SimulationState
        Public CountA As Integer
        Public CountB As Integer
        Public CountC As Integer
        Public CountD As Integer
        Public CountE As Integer
        Public CountF As Integer
        Public CountG As Integer
        Public Alpha As Double
        Public Power As Double
        Public RatioValue As Double
        Public FlagK As Integer
        Public FlagL As Integer
        Public ValuesM() As Double
        Public ValuesN() As Double
        Public ValuesO() As Double
        Public ValuesP() As Double
        Public ValuesQ() As Double
        Public ValuesR() As Double
        Public N As Double
        Public SigmaValue As Double
    End Structure

    ''' <summary>
    ''' This type is not marked Serializable, so it cannot appear in a serialized graph.
    ''' </summary>
    Public Structure ProbabilityState
        Public IndexT As Integer
        Public OffsetU As Double
        Public ScaleV As Double
        Public ShapeW As Double
        Public LevelX As Double
        Public LevelY As Double
        Public CountZ As Integer
        Public FlagA As Integer
        Public WeightsB() As Double
        Public WeightsC() As Double
        Public WeightsD() As Double
        Public ValueE As Double
        Public ValuesF() As Double
        Public ValuesG() As Double
        Public ValuesH() As Double
        Public ValuesI() As Double
        Public ValuesJ() As Double
    End Structure

    ''' <summary>
    ''' This type is not marked Serializable, so it cannot appear in a serialized graph.
    ''' </summary>
    Public Structure WorkspaceState
        Public Mean1Value As Double
        Public Mean2Value As Double
        Public Variance1 As Double
        Public Variance2 As Double
        Public Weight1 As Double
        Public Weight2 As Double
        Public ThresholdValue As Double
        Public CountR As Integer
        Public CountS As Integer
        Public ValuesT() As Double
        Public MatrixM() As Double
        Public MatrixP() As Double
        Public ValuesU() As Double
        Public ValuesV() As Double
        Public CountValues() As Double
    End Structure

#End Region

    <Serializable()>
    Public Structure forSurvivalSimSummary
        Public N1used As Integer
        Public N2used As Integer
        Public Events1 As Integer
        Public Events2 As Integer
        Public CumTime1 As Double
        Public CumTime2 As Double
    End Structure


End Module
