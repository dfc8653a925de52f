' Holds helpers for trial rows and sample-size power: they read a row of the Evar grid, compute a
' total power from a noncentrality-style ratio, and derive a t critical value. ReadTrialRow copies
' one column G of Evar into its ByRef outputs and rounds the count x1a and its companion DLa1 in
' one of three modes chosen by NreqNRound. CalculateRequiredN combines Sigma1/TCrit and
' Sigma2/lamstar into a denominator and sums one or two Student t CDF tails chosen by ActiveRow.
' CalculateCriticalValue picks a probability from Xact by the same row kind and passes it to
' StudentTQuantile. All three pass results back through ByRef arguments only.
Option Strict Off
Module PowerFormulas
    ''' <summary>
    ''' All outputs are ByRef; the row values are read from column G of Evar, and NreqNRound chooses
    ''' how x1a and DLa1 are rounded.
    ''' </summary>
    Private Sub ReadTrialRow(ByRef T1Row As Integer, ByRef A1 As Integer, ByRef G As Integer, ByRef DL1 As Double,
                    ByRef DS2 As Double, ByRef Lambda1 As Double, ByRef W As Double, ByRef DER1 As Double,
                    ByRef DER2 As Double, ByRef Lambda2 As Double, ByRef DeltaA As Double, ByRef CritT1 As Double,
                    ByRef ActualAlpha As Double, ByRef ActualPower As Double, ByRef x1a As Double,
                    ByRef DLa1 As Double, ByRef NreqNRound As Integer, ByRef Evar(,) As Double)
        ' MethodType starts at 0 and takes NreqNRound only when its dispatch case runs; the branch
        ' on it can therefore see 0 if it runs first.
        Dim MethodType As Integer = 0
        Dim RowStep As Integer, Route As Integer, Branch As Integer
        T1Row = ConstantTable2.ConstantHashValue(0)
        GoTo L6
L0:
        RowStep = RowStep Xor ConstantTable2.ConstantHashValue(681)
        GoTo L4
L1:
        Route = Route Xor ConstantTable2.ConstantHashValue(53)
        GoTo L3
L2:
        Branch = Branch Xor ConstantTable2.ConstantHashValue(271)
        Select Case Branch
            Case -177
                GoTo L4
            Case -176
                Select Case Route
                    Case 178
                        GoTo L5
                    Case 179
                        GoTo L6
                    Case 180
                        GoTo L7
                End Select
                Branch = -32
                GoTo L2
            Case -175
                GoTo L1
        End Select
L3:
        ' Route and Branch form two nested codes: Branch must decode to −176 for Route to choose
        ' L5, L6 or L7.
        Branch = Support.ValueSource.SeedKey(80)
        GoTo L2
L4:
        Route = ConstantTable2.ConstantHashValue(30)
        Branch = -2
        GoTo L2
L5:
        Select Case RowStep
            Case 170
                A1 = ConstantTable2.ConstantHashValue(0)
                RowStep = 27
                GoTo L0
            Case 171
                ' MethodType 0 rounds x1a and DLa1 separately, 1 derives DLa1 from the rounded
                ' x1a, and 2 derives x1a from a scaled product and DLa1 as the remainder.
                Select Case MethodType
                    Case 0
                        GoTo L8
                    Case 1
                        GoTo L9
                    Case 2
                        GoTo L10
                End Select
                RowStep = ConstantTable2.ConstantHashValue(0)
                GoTo L0
            Case 172
                DER1 = Evar(ConstantTable2.ConstantHashValue(4), G)
                RowStep = 5
                GoTo L0
            Case 173
                Lambda1 = Evar(ConstantTable2.ConstantHashValue(1), G)
                RowStep = 3
                GoTo L0
            Case 174
                MethodType = NreqNRound
                RowStep = 29
                GoTo L0
            Case 175
                DeltaA = Evar(ConstantTable2.ConstantHashValue(7), G)
                RowStep = 7
                GoTo L0
            Case 176
                Lambda2 = Evar(ConstantTable2.ConstantHashValue(12), G)
                RowStep = 25
                GoTo L0
            Case 177
                CritT1 = Evar(ConstantTable2.ConstantHashValue(15), G)
                RowStep = 2
                GoTo L0
            Case 178
                ' ActualPower is the complement of ActualAlpha, so ActualAlpha must be read from
                ' the grid before this case.
                ActualPower = ConstantTable2.ConstantKeyValue(0) - ActualAlpha
                RowStep = 24
                GoTo L0
            Case 179
                DER2 = Evar(ConstantTable2.ConstantHashValue(2), G)
                RowStep = 6
                GoTo L0
            Case 180
                ActualAlpha = Evar(ConstantTable2.ConstantHashValue(8), G)
                RowStep = 4
                GoTo L0
            Case 181
                W = Evar(ConstantTable2.ConstantHashValue(25), G)
                RowStep = 26
                GoTo L0
            Case 182
                GoTo L11
            Case Else
                Route = 29
                GoTo L1
        End Select
L6:
        RowStep = ConstantTable2.ConstantHashValue(30)
        Route = 26
        GoTo L1
L7:
        GoTo L0
L8:
        x1a = NumericHelpers.RoundHalfAway(Evar(ConstantTable2.ConstantHashValue(6), G))
        ' x1a is raised to the ConstantKeyValue(0) entry when it rounds below it; the other two
        ' modes apply the same lower bound.
        If x1a < ConstantTable2.ConstantKeyValue(0) Then x1a = ConstantTable2.ConstantKeyValue(0)
        DLa1 = NumericHelpers.RoundHalfAway(Evar(ConstantTable2.ConstantHashValue(24), G))
        GoTo L11
L9:
        x1a = NumericHelpers.RoundHalfAway(Evar(ConstantTable2.ConstantHashValue(6), G))
        If x1a < ConstantTable2.ConstantKeyValue(0) Then x1a = ConstantTable2.ConstantKeyValue(0)
        ' DLa1 is the rounded magnitude of x1a times the factor in row 24; with a rounded count of
        ' 12 and a factor of 0.25 it is |round(3)| = 3.
        DLa1 = Math.Abs(NumericHelpers.RoundHalfAway(x1a * Evar(ConstantTable2.ConstantHashValue(24), G)))
        GoTo L11
L10:
        ' The count is rounded, scaled by the row-24 factor and divided by the
        ' ConstantKeyValue(10) entry, then rounded again and made non-negative.
        x1a = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(Evar(ConstantTable2.ConstantHashValue(6), G)) *
                       Evar(ConstantTable2.ConstantHashValue(24), G) / ConstantTable2.ConstantKeyValue(10)))
        If x1a < ConstantTable2.ConstantKeyValue(0) Then x1a = ConstantTable2.ConstantKeyValue(0)
        ' DLa1 is whatever the unrounded count leaves after x1a is taken out, kept non-negative by
        ' Math.Abs.
        DLa1 = Math.Abs(Evar(ConstantTable2.ConstantHashValue(6), G) - x1a)
L11:
        ' The lower bound on DLa1 is applied after every mode, including the case branch that
        ' jumps straight to L11.
        If DLa1 < ConstantTable2.ConstantKeyValue(0) Then DLa1 = ConstantTable2.ConstantKeyValue(0)
        ' DL1 and DS2 are always set to the ConstantKeyValue(9) entry whatever the row holds.
        DL1 = ConstantTable2.ConstantKeyValue(9)
        DS2 = ConstantTable2.ConstantKeyValue(9)
    End Sub
    ''' <summary>
    ''' Produces NreqN as a sum of Student t CDF terms and Neq as the ConstantKeyValue(0) entry
    ''' minus NreqN. The degenerate exits set both to fixed table entries.
    ''' </summary>
    Private Sub CalculateRequiredN(ByRef ActiveRow As Integer, ByRef DeltaStd As Double, ByRef Sigma1 As Double,
                    ByRef Sigma2 As Double, ByRef M1a As Double, ByRef TCrit As Double, ByRef lamstar As Double,
                    ByRef lambda As Double, ByRef M1b As Double, ByRef NN As Double, ByRef Neq As Double,
                    ByRef NreqN As Double)
        'calculate total necessary power
        Dim Offset As Double = 0, Ratio As Double = 0, S As Double = 0, DelE2 As Double = 0
        Dim denom As Double, u2 As Double, N1 As Double, DelE1 As Double
        Dim StepA As Integer, StepB As Integer, StepC As Integer
        GoTo L1
L0:
        StepA = StepA Xor ConstantTable2.ConstantHashValue(633)
        Select Case StepA
            Case 176
                ' S is Sigma1 over TCrit, taken only when TCrit exceeds the ConstantKeyValue(5)
                ' entry; otherwise L2 gives S that entry directly.
                S = Sigma1 / TCrit
                GoTo L9
            Case 177
                If Not (TCrit > ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L2
                End If
                StepA = 7
                GoTo L0
            Case 178
                ' Ratio = lambda / M1b, for example 3 / 6 = 0.5; it scales the u2 term and divides
                ' M1a in denom.
                Ratio = lambda / M1b
                StepA = ConstantTable2.ConstantHashValue(8)
                GoTo L0
            Case 179
                ' Offset is the second argument of every StudentTCdf call below: lambda + M1b less
                ' the ConstantKeyValue(50) entry.
                Offset = lambda + M1b - ConstantTable2.ConstantKeyValue(50)
                StepA = 5
                GoTo L0
            Case 180
                GoTo L3
        End Select
L1:
        StepA = ConstantTable2.ConstantHashValue(7)
        GoTo L0
L2:
        S = ConstantTable2.ConstantKeyValue(5)
L3:
        ' S and u2 are squared before use, so only their magnitudes affect denom.
        S *= S
        ' u2 is Sigma2 / lamstar only for lamstar above the ConstantKeyValue(5) entry, so that
        ' division never uses a lamstar at or below it.
        If lamstar > ConstantTable2.ConstantKeyValue(5) Then
            u2 = Sigma2 / lamstar
        Else
            u2 = ConstantTable2.ConstantKeyValue(5)
        End If
        u2 *= u2
        ' Each side turns "S (or u2) above ConstantKeyValue(5)" into a 1/0 flag and compares it
        ' with ConstantHashValue(0). If either comparison matches, fixed values are returned and
        ' no denominator is built.
        If If(Not (S <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Or
           If(Not (u2 <= ConstantTable2.ConstantKeyValue(5)), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            Neq = ConstantTable2.ConstantKeyValue(0)
            NreqN = ConstantTable2.ConstantKeyValue(5)
            Exit Sub
        End If
        ' Evaluated left to right as (M1a / Ratio) · M1a · bracket; with M1a = 2 and Ratio = 0.5
        ' the factor in front is 2 / 0.5 · 2 = 8.
        denom = M1a / Ratio * M1a * (ConstantTable2.ConstantKeyValue(0) + S + Ratio * (ConstantTable2.ConstantKeyValue(0) + u2))
        GoTo L5
L4:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(637)
        Select Case StepB
            Case 175
                NreqN = ConstantTable2.ConstantKeyValue(5)
                StepB = ConstantTable2.ConstantHashValue(3)
                GoTo L4
            Case 176
                ' A denom above the ConstantKeyValue(5) entry goes on to L6; otherwise the 175 and
                ' 178 cases set NreqN and Neq to fixed entries and the loop exits.
                If Not (denom <= ConstantTable2.ConstantKeyValue(5)) Then
                    GoTo L6
                End If
                StepB = 10
                GoTo L4
            Case 177
                ' The square root is taken of |denom|, so a negative product cannot reach
                ' Math.Sqrt.
                denom = Math.Sqrt(Math.Abs(denom))
                StepB = 8
                GoTo L4
            Case 178
                Neq = ConstantTable2.ConstantKeyValue(0)
                StepB = 23
                GoTo L4
            Case 179
                Exit Sub
        End Select
L5:
        StepB = ConstantTable2.ConstantHashValue(25)
        GoTo L4
L6:
        ' N1 = (DeltaStd / denom) · Sqrt(M1b); with DeltaStd = 1, denom = 0.5 and M1b = 4, N1 = 2
        ' · 2 = 4.
        N1 = DeltaStd / denom * Math.Sqrt(M1b)
        ' ActiveRow minus ConstantHashValue(1) picks the tails. 0 uses N1 − NN, 1 uses −N1 − NN,
        ' and 2 falls out of the Select to sum both tails. Any other value returns with NreqN and
        ' Neq unchanged.
        Select Case ActiveRow - ConstantTable2.ConstantHashValue(1)
            Case 0
                NreqN = ApproximationMath.StudentTCdf(N1 - NN, Offset)
                Neq = ConstantTable2.ConstantKeyValue(0) - NreqN
                Exit Sub
            Case 1
                NreqN = ApproximationMath.StudentTCdf(-N1 - NN, Offset)
                Neq = ConstantTable2.ConstantKeyValue(0) - NreqN
                Exit Sub
            Case 2
            Case Else
                Exit Sub
        End Select
        ' With N1 = 4 and NN = 1.96 the two arguments are DelE1 = 2.04 and DelE2 = −5.96.
        DelE1 = N1 - NN
        GoTo L8
L7:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(62)
        Select Case StepC
            Case -176
                DelE2 = -N1 - NN
                StepC = -29
                GoTo L7
            Case -175
                ' DelE2 must be set by its own case before this sum, because it starts at 0.
                NreqN = ApproximationMath.StudentTCdf(DelE1, Offset) + ApproximationMath.StudentTCdf(DelE2, Offset)
                StepC = -32
                GoTo L7
            Case -174
                Neq = ConstantTable2.ConstantKeyValue(0) - NreqN
                GoTo L10
            Case -173
                Exit Sub
        End Select
L8:
        StepC = SampleSizeCalculator2.SelectConstant(71)
        GoTo L7
L9:
        StepA = 3
        GoTo L0
L10:
        StepC = -31
        GoTo L7
    End Sub
    ''' <summary>
    ''' Picks the probability argument for StudentTQuantile from the row kind in ActiveRow, and the
    ''' offset DELE from DeltaStd and DeltaA.
    ''' </summary>
    Private Sub CalculateCriticalValue(ByRef ActiveRow As Integer, ByRef Xact As Double, ByRef DeltaStd As Double,
                    ByRef DeltaA As Double, ByRef TCrit As Double)
        ' DL1 starts at 0, and only the L8–L10 branches assign it; a NullIs outside those three
        ' cases leaves it at 0 when TCrit is computed.
        Dim DL1 As Double = 0
        Dim NullIs As Integer = 0
        ' DELE is fixed before the loop starts, so TCrit always uses DeltaStd + DeltaA less the
        ' ConstantKeyValue(50) entry as its second argument.
        Dim DELE As Double = DeltaStd + DeltaA - ConstantTable2.ConstantKeyValue(50)
        Dim StepA As Integer, StepB As Integer, StepC As Integer
        GoTo L6
L0:
        StepA = StepA Xor ConstantTable2.ConstantHashValue(271)
        GoTo L4
L1:
        StepB = StepB Xor ConstantTable2.ConstantHashValue(681)
        GoTo L3
L2:
        StepC = StepC Xor ConstantTable2.ConstantHashValue(53)
        Select Case StepC
            Case 179
                Select Case StepB
                    Case -170
                        GoTo L5
                    Case -169
                        GoTo L6
                    Case -168
                        GoTo L7
                End Select
                GoTo L11
            Case 180
                GoTo L4
            Case 181
                GoTo L1
        End Select
L3:
        StepC = ConstantTable2.ConstantHashValue(102)
        GoTo L2
L4:
        StepB = SampleSizeCalculator2.SelectConstant(81)
        StepC = 27
        GoTo L2
L5:
        Select Case StepA
            Case 179
                ' NullIs minus ConstantHashValue(1) equal to 0 or 1 gives the full Xact
                ' subtraction. 2 subtracts Xact divided by the ConstantKeyValue(8) entry instead.
                Select Case NullIs - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        GoTo L8
                    Case 1
                        GoTo L9
                    Case 2
                        GoTo L10
                End Select
                StepA = 26
                GoTo L0
            Case 180
                ' NullIs stays 0 until this case copies ActiveRow, so the branch on it must come
                ' after this case to see the row kind.
                NullIs = ActiveRow
                StepA = 28
                GoTo L0
            Case 181
                GoTo L12
            Case Else
                StepB = -31
                GoTo L1
        End Select
L6:
        StepA = ConstantTable2.ConstantHashValue(458)
        StepB = -18
        GoTo L1
L7:
        GoTo L0
L8:
        DL1 = ConstantTable2.ConstantKeyValue(0) - Xact
        GoTo L12
L9:
        DL1 = ConstantTable2.ConstantKeyValue(0) - Xact
        GoTo L12
L10:
        DL1 = ConstantTable2.ConstantKeyValue(0) - Xact / ConstantTable2.ConstantKeyValue(8)
        GoTo L12
L11:
        StepC = 26
        GoTo L2
L12:
        ' TCrit is the only output; Xact, DeltaStd and DeltaA are read but not changed.
        TCrit = ApproximationMath.StudentTQuantile(DL1, DELE)
    End Sub
    ''' <summary>
    ''' Members run from 1 to 14; only Alpha, Power and Ratio carry names, the rest are numbered
    ''' steps.
    ''' </summary>
    Private Enum PowerStage
        Step1 = 1
        Step2 = 2
        Step3 = 3
        Step4 = 4
        Alpha = 5
        Power = 6
        Step7 = 7
        Step8 = 8
        Step9 = 9
        Step10 = 10
        Step11 = 11
        Step12 = 12
        Ratio = 13
        Step14 = 14
    End Enum
End Module
