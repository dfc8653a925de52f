' Finds the sample size at which a two-group test reaches a target power, and computes power for
' given sizes. The test compares the ratio L2a/L1 against a margin RR0. SolveStructure searches N1
' and derives N2 from it through UseR, while SolveSecondary searches N2 with N1 held fixed. Both
' grow a trial size until EvaluatePower reports the target met, then narrow the bracket and write
' back the rounded-up size. LoadFromTable fills the structure from one table row, and its Power
' field is the target that the solvers read before overwriting it with the achieved power.
Imports PASS_2025.Enums

Friend Module PoissonSolver2

    ''' <summary>
    ''' arg_Power is never compared with a power here: depending on UseR it becomes the fixed N2,
    ''' the N2/N1 ratio, or the share used in the percentage split. The target is
    ''' arg_Parameters.Power.
    ''' </summary>
    Public Sub SolveStructure(ByVal arg_Power As Double, ByRef arg_Parameters As PassStructures.Poisson2Structure)

        Dim _oldpw As Double
        Dim _pw As Double
        Dim _oldn As Double = ConstantTable2.ConstantKeyValue(26)
        Dim _N1 As Double = ConstantTable2.ConstantKeyValue(19)
        Dim _f As PassStructures.Poisson2Structure
        Dim _start As Integer

        ' Trials run on the copy _f, so arg_Parameters.Power keeps the target value through both
        ' loops until the final EvaluatePower call replaces it.
        _f = WindowHelpers.DeepCopy(arg_Parameters)
        ' _start acts as a found flag and changes to ConstantHashValue(1) only when a pass meets
        ' the target.
        _start = ConstantTable2.ConstantHashValue(0)

        ' Growth phase: N1 is multiplied by a fixed factor each pass until power reaches the
        ' target. The search gives up when N1 exceeds GlobalState.SampleSizeCeiling or the pass limit runs out.
        For zk As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            'Set new trial N1 and N2, use method chosen in UseR.
            '-----------------------------------------------
            _f.N1 = _N1
            Select Case _f.UseR
                Case _UseRType.N2
                    _f.N2 = arg_Power
                Case _UseRType.R
                    _f.N2 = _f.N1 * arg_Power
                Case _UseRType.PercN1
                    ' PercN1 treats arg_Power as N1's share of a total, so N2 is N1 scaled by the
                    ' remaining share over N1's share.
                    _f.N2 = _f.N1 * (ConstantTable2.ConstantKeyValue(10) - arg_Power) / arg_Power
            End Select

            'Calculate power of current test.
            '-----------------------------------------------
            EvaluatePower(_f)
            ' On success _N1 becomes the upper end of the bracket. _oldn holds the last N1 that
            ' failed, or keeps its initial value if the very first pass succeeded.
            If _f.Power >= arg_Parameters.Power Then
                _N1 = _f.N1
                _start = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If

            _N1 = _N1 * ConstantTable2.ConstantKeyValue(20)
            ' The N1 that just failed becomes the lower end of the bracket for the narrowing
            ' phase.
            _oldn = _f.N1
            If _oldn > GlobalState.SampleSizeCeiling Then Exit For
        Next

        If _start = ConstantTable2.ConstantHashValue(1) Then

            ' _oldpw and _pw track the power at the upper and lower bracket ends. Each narrowing
            ' pass replaces exactly one of them.
            _oldpw = ConstantTable2.ConstantKeyValue(20)
            _pw = ConstantTable2.ConstantKeyValue(27)

            For zi As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' Each trial lies between the failing end _oldn and the succeeding end _N1.
                _f.N1 = (_oldn + _N1) / ConstantTable2.ConstantKeyValue(8)
                Select Case _f.UseR
                    Case _UseRType.N2
                        _f.N2 = arg_Power
                    Case _UseRType.R
                        _f.N2 = _f.N1 * arg_Power
                    Case _UseRType.PercN1
                        _f.N2 = _f.N1 * (ConstantTable2.ConstantKeyValue(10) - arg_Power) / arg_Power
                End Select

                'Calculate power of current test.
                '-----------------------------------------------
                EvaluatePower(_f)

                ' A trial that meets the target becomes the new upper end, and any other trial
                ' becomes the new lower end. This keeps _N1 always at a size known to reach the
                ' target.
                If _f.Power >= arg_Parameters.Power Then
                    _N1 = _f.N1 : _oldpw = _f.Power
                Else
                    _oldn = _f.N1 : _pw = _f.Power
                End If

                ' Stops once the power gap across the bracket is below the tolerance constant.
                ' Otherwise the pass limit ends the loop with the current _N1.
                If (_oldpw - _pw) < ConstantTable2.ConstantKeyValue(29) Then Exit For

            Next

            'Assign new valuesto given parameters
            '---------------------------------------------------------
            arg_Parameters.N1 = Math.Ceiling(_N1)

            ' N1 was just rounded up with Math.Ceiling (57.2 becomes 58), so N2 is rebuilt from
            ' the whole-number N1 rather than from the trial value.
            Select Case arg_Parameters.UseR
                Case _UseRType.N2
                    arg_Parameters.N2 = arg_Power
                Case _UseRType.R
                    arg_Parameters.N2 = arg_Parameters.N1 * arg_Power
                Case _UseRType.PercN1
                    arg_Parameters.N2 = arg_Parameters.N1 * (ConstantTable2.ConstantKeyValue(10) - arg_Power) / arg_Power
            End Select

            ' Replaces the target power in arg_Parameters.Power with the power achieved at the
            ' rounded sizes.
            EvaluatePower(arg_Parameters)

            Exit Sub

        End If

        ' No size reached the target, so the fields get ConstantKeyValue(9), the same value
        ' EvaluatePower writes when power cannot be computed.
        arg_Parameters.N1 = ConstantTable2.ConstantKeyValue(9)
        arg_Parameters.Alpha = ConstantTable2.ConstantKeyValue(9)
        arg_Parameters.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Public Sub SolveSecondary(ByRef arg_Parameters As PassStructures.Poisson2Structure)
        Dim _N2 As Double
        Dim _oldn As Double = ConstantTable2.ConstantKeyValue(26)
        Dim _pw As Double
        Dim _oldpw As Double
        Dim _f As PassStructures.Poisson2Structure
        Dim _start As Integer

        _N2 = ConstantTable2.ConstantKeyValue(19)
        ' UseR is forced to one fixed mode before copying. The loop then sets N2 directly and
        ' leaves the caller's N1 unchanged.
        arg_Parameters.UseR = CType(ConstantTable2.ConstantHashValue(0), _UseRType)

        _f = WindowHelpers.DeepCopy(arg_Parameters)
        _start = ConstantTable2.ConstantHashValue(0)

        ' Same growth phase as SolveStructure, but on N2. The ratio quotient inside EvaluatePower
        ' changes with each trial.
        For zk As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            'Set new trial N1 and N2, use method chosen in UseR.
            '-----------------------------------------------
            _f.N2 = _N2
            EvaluatePower(_f)
            If _f.Power >= arg_Parameters.Power Then
                _N2 = _f.N2
                _start = ConstantTable2.ConstantHashValue(1)
                Exit For
            End If
            _N2 = _N2 * ConstantTable2.ConstantKeyValue(20)
            _oldn = _f.N2
            If _oldn > GlobalState.SampleSizeCeiling Then Exit For
        Next

        If _start = ConstantTable2.ConstantHashValue(1) Then

            _oldpw = ConstantTable2.ConstantKeyValue(20)
            _pw = ConstantTable2.ConstantKeyValue(27)

            For zi As Integer = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                _f.N2 = (_oldn + _N2) / ConstantTable2.ConstantKeyValue(8)
                'Calculate power of current test.
                '-----------------------------------------------
                EvaluatePower(_f)

                ' Same bracket update as in SolveStructure. _N2 always holds a size that met the
                ' target.
                If _f.Power >= arg_Parameters.Power Then
                    _N2 = _f.N2 : _oldpw = _f.Power
                Else
                    _oldn = _f.N2 : _pw = _f.Power
                End If

                If (_oldpw - _pw) < ConstantTable2.ConstantKeyValue(29) Then Exit For

            Next

            'Assign new valuesto given parameters
            '---------------------------------------------------------
            arg_Parameters.N2 = Math.Ceiling(_N2)
            ' Power is recomputed at the rounded-up N2 and replaces the target value.
            EvaluatePower(arg_Parameters)

            Exit Sub

        End If

        arg_Parameters.N2 = ConstantTable2.ConstantKeyValue(9)
        arg_Parameters.Alpha = ConstantTable2.ConstantKeyValue(9)
        arg_Parameters.Power = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Works on a copy and writes back only Power, so every other input field is left as given.
    ''' </summary>
    Public Sub EvaluatePower(ByRef arg_Parameters As PassStructures.Poisson2Structure)

        Dim _f As PassStructures.Poisson2Structure
        _f = WindowHelpers.DeepCopy(arg_Parameters)

        Dim corralpha As Double
        ' The critical value comes from Alpha for the Larger direction. Otherwise it comes from
        ' ConstantKeyValue(0) minus Alpha, the opposite tail.
        If _f.AltHypoDirectionNI = _AltHypoDirection3.Larger Then
            corralpha = ApproximationMath.StandardNormalQuantileCappedTolerance(_f.Alpha)
        Else
            corralpha = ApproximationMath.StandardNormalQuantileCappedTolerance(ConstantTable2.ConstantKeyValue(0) - _f.Alpha)
        End If

        'figure out the value of kappa
        Dim kappa As Double
        Dim quotient As Double
        ' quotient is N2/N1 only when N1 exceeds ConstantKeyValue(5); for example, N1 = 40 and N2
        ' = 60 give 1.5. Otherwise quotient takes that constant, which then fails the guard below.
        If _f.N1 > ConstantTable2.ConstantKeyValue(5) Then
            quotient = _f.N2 / _f.N1
        Else
            quotient = ConstantTable2.ConstantKeyValue(5)
        End If
        ' T1, L1, L2a and quotient all appear as divisors in kappa, so any of them equal to the
        ' guard constant leaves kappa as the undefined marker.
        If _f.T1 <> ConstantTable2.ConstantKeyValue(5) And _f.L1 <> ConstantTable2.ConstantKeyValue(5) And _f.L2a <> ConstantTable2.ConstantKeyValue(5) And quotient <> ConstantTable2.ConstantKeyValue(5) Then
            kappa = ConstantTable2.ConstantKeyValue(0) / _f.T1 * (ConstantTable2.ConstantKeyValue(0) / _f.L1 + ConstantTable2.ConstantKeyValue(0) / (quotient * _f.L2a)) + (ConstantTable2.ConstantKeyValue(0) + quotient) * _f.Disp / quotient
        Else
            kappa = ConstantTable2.ConstantKeyValue(9)
        End If

        Dim varis As Double

        ' TestType picks the variance term varis used with the critical value. Case 0 reuses
        ' kappa, and cases 1 and 2 bring RR0 into the variance.
        Select Case _f.TestType

            Case 0

                varis = kappa

            Case 1

                ' Both parts of this variance scale with RR0*quotient, and the same dispersion
                ' term as kappa is added afterwards.
                Dim _numer_of_numer As Double = (ConstantTable2.ConstantKeyValue(0) + _f.RR0 * quotient) ^ ConstantTable2.ConstantKeyValue(8)
                Dim _denom_of_numer As Double = _f.T1 * _f.RR0 * quotient * (_f.L1 + quotient * _f.L2a)

                If _denom_of_numer <> ConstantTable2.ConstantKeyValue(5) And quotient <> ConstantTable2.ConstantKeyValue(5) Then
                    varis = _numer_of_numer / _denom_of_numer + (ConstantTable2.ConstantKeyValue(0) + quotient) * _f.Disp / quotient
                Else
                    varis = ConstantTable2.ConstantKeyValue(9)
                End If

            Case 2

                ' Banob, Denomnob and cnob are the coefficients of a quadratic, and Gleichretobner
                ' is its discriminant.
                Dim Banob As Double = -_f.Disp * _f.T1 * _f.RR0 * (ConstantTable2.ConstantKeyValue(0) + quotient)
                Dim Denomnob As Double = _f.Disp * _f.T1 * (_f.L1 * _f.RR0 + quotient * _f.L2a) - (ConstantTable2.ConstantKeyValue(0) + quotient * _f.RR0)
                Dim cnob As Double = _f.L1 + quotient * _f.L2a
                ' A discriminant below the constant means the quadratic has no real root, so varis
                ' takes the undefined marker.
                Dim Gleichretobner As Double = (Denomnob) ^ ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(50) * Banob * cnob
                Dim d3nob As Double

                If Gleichretobner >= ConstantTable2.ConstantKeyValue(5) Then
                    ' The root is taken as (Sqrt - Denomnob) / (2 * cnob), which stays finite when Disp
                    ' is zero (Banob = 0, the Poisson case).
                    d3nob = ConstantTable2.ConstantKeyValue(8) * cnob * _f.T1

                    ' d3nob, quotient and RR0 are divisors in the next line, so the guard keeps
                    ' the division defined.
                    If d3nob <> ConstantTable2.ConstantKeyValue(5) And quotient <> ConstantTable2.ConstantKeyValue(5) And _f.RR0 <> ConstantTable2.ConstantKeyValue(5) Then
                        varis = (Math.Sqrt(Gleichretobner) - Denomnob) / d3nob * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(0) / (quotient * _f.RR0)) + (ConstantTable2.ConstantKeyValue(0) + quotient) * _f.Disp / quotient
                    Else
                        varis = ConstantTable2.ConstantKeyValue(9)
                    End If
                Else
                    varis = ConstantTable2.ConstantKeyValue(9)
                End If

        End Select

        ' Power is computed only when kappa is positive for the square root, L1 can divide, and
        ' varis is not the undefined marker.
        If kappa > ConstantTable2.ConstantKeyValue(5) And _f.L1 <> ConstantTable2.ConstantKeyValue(5) And varis <> ConstantTable2.ConstantKeyValue(9) Then

            If _f.AltHypoDirectionNI = _AltHypoDirection3.Larger Then
                ' The z value is the square root of N1 times the gap between ln RR0 and
                ' ln(L2a/L1), minus the critical value scaled by the square root of varis. The
                ' logs need positive RR0 and L2a/L1.
                _f.Power = Math.Sqrt(_f.N1) * (Math.Log(_f.RR0) - Math.Log(_f.L2a / _f.L1)) - corralpha * Math.Sqrt(varis)
                _f.Power = _f.Power / Math.Sqrt(kappa)
                ' For the Larger direction power is the upper-tail probability of z. The other
                ' branch uses the lower tail.
                _f.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(_f.Power)
            Else
                _f.Power = Math.Sqrt(_f.N1) * (Math.Log(_f.RR0) - Math.Log(_f.L2a / _f.L1)) - corralpha * Math.Sqrt(varis)
                _f.Power = _f.Power / Math.Sqrt(kappa)
                _f.Power = ApproximationMath.StandardNormalCdf(_f.Power)
            End If

        Else
            _f.Power = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Only Power leaves the copy, so the solvers' N1 and N2 trials stay as they set them.
        arg_Parameters.Power = _f.Power

    End Sub

    ''' <summary>
    ''' The array is indexed as (column, row). Each field reads the column given by a
    ''' ConstantHashValue entry in row arg_Row.
    ''' </summary>
    Public Sub LoadFromTable(ByRef arg_Row As Integer, ByRef arg_Parameters As PassStructures.Poisson2Structure, ByRef arg_Array(,) As Double)

        Select Case arg_Parameters.UseR

            Case _UseRType.N2
                arg_Parameters.N1 = arg_Array(ConstantTable2.ConstantHashValue(2), arg_Row)
                ' N1 is clamped up to ConstantKeyValue(0) so it never falls below that value.
                If arg_Parameters.N1 < ConstantTable2.ConstantKeyValue(0) Then arg_Parameters.N1 = ConstantTable2.ConstantKeyValue(0)
                arg_Parameters.N2 = arg_Array(ConstantTable2.ConstantHashValue(12), arg_Row)

            Case _UseRType.R
                arg_Parameters.N1 = arg_Array(ConstantTable2.ConstantHashValue(2), arg_Row)
                If arg_Parameters.N1 < ConstantTable2.ConstantKeyValue(0) Then arg_Parameters.N1 = ConstantTable2.ConstantKeyValue(0)
                arg_Parameters.N2 = arg_Parameters.N1 * arg_Array(ConstantTable2.ConstantHashValue(12), arg_Row)

            Case _UseRType.PercN1
                ' PercN1 multiplies the total in column 2 by the share in column 12 over a
                ' constant. N2 takes the absolute remainder of the total after N1.
                arg_Parameters.N1 = (arg_Array(ConstantTable2.ConstantHashValue(2), arg_Row) * arg_Array(ConstantTable2.ConstantHashValue(12), arg_Row)) / ConstantTable2.ConstantKeyValue(10)
                If arg_Parameters.N1 < ConstantTable2.ConstantKeyValue(0) Then arg_Parameters.N1 = ConstantTable2.ConstantKeyValue(0)
                arg_Parameters.N2 = Math.Abs(arg_Array(ConstantTable2.ConstantHashValue(2), arg_Row) - arg_Parameters.N1)
        End Select

        ' L1 must be set before L2EntryType is read, because both branches divide or multiply by
        ' it.
        arg_Parameters.L1 = arg_Array(ConstantTable2.ConstantHashValue(8), arg_Row)


        ' One branch enters L2a and derives RRa, the other enters RRa and derives L2a. With any
        ' other L2EntryType both fields keep their previous values.
        Select Case arg_Parameters.L2EntryType


            Case ConstantTable2.ConstantHashValue(67)

                arg_Parameters.L2a = arg_Array(ConstantTable2.ConstantHashValue(6), arg_Row)
                arg_Parameters.RRa = arg_Parameters.L2a / arg_Parameters.L1

            Case ConstantTable2.ConstantHashValue(26)

                arg_Parameters.RRa = arg_Array(ConstantTable2.ConstantHashValue(6), arg_Row)
                arg_Parameters.L2a = arg_Parameters.RRa * arg_Parameters.L1

        End Select
        arg_Parameters.RR0 = arg_Array(ConstantTable2.ConstantHashValue(24), arg_Row)

        arg_Parameters.Alpha = arg_Array(ConstantTable2.ConstantHashValue(25), arg_Row)
        arg_Parameters.T1 = arg_Array(ConstantTable2.ConstantHashValue(7), arg_Row)
        arg_Parameters.Disp = arg_Array(ConstantTable2.ConstantHashValue(15), arg_Row)
        ' This column supplies the target power that SolveStructure and SolveSecondary compare
        ' against.
        arg_Parameters.Power = arg_Array(ConstantTable2.ConstantHashValue(1), arg_Row)

    End Sub

#Region "Parameter to be used"

    ''' <summary>
    ''' Private to the module, with values running from Unset at 0 to Done at 16.
    ''' </summary>
    Private Enum SolverStep As Integer

        Unset = 0

        Power = 1

        L1 = 2

        L2a = 3

        T1 = 4

        Disp = 5

        RR0 = 6

        RRa = 7

        TestType = 8

        Alpha = 9

        N = 10

        N1 = 11

        L2EntryType = 12

        R = 13

        N2 = 14

        UseR = 15

        Done = 16

    End Enum

#End Region

End Module
