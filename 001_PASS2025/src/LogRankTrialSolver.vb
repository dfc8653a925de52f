' Prepares one row of a log-rank design table and computes either the required sample size or the
' power for a two-group comparison, where both groups share Shape and survival takes the form
' exp(−L·t^Shape). Ast1 reads row rr into the LogRank1SdType record and derives the missing group
' parameters (L, M, S and their ratio HR) from whichever pair LinType selects. It then writes them
' back to the table. ComputePowerTrial then solves N from the target power and reports the power
' that N reaches, while ComputePowerTrialAlt keeps the given N and only computes power. Both read
' L0, L1, HR, Shape, Ta and Tf as Ast1 leaves them.
Option Explicit On

Module LogRankTrialSolver
    ''' <summary>
    ''' Only a SolveFor that matches the power or sample-size keys, or the HR key, gets derived
    ''' parameters. For any other SolveFor, only the common fields are loaded and nothing is written
    ''' back to nn.
    ''' </summary>
    Private Sub Ast1(ByVal rr As Integer, ByRef Temp As PowerTypes.LogRank1SdType, ByRef nn(,) As Double)

        Temp.Finish = ConstantTable2.ConstantHashValue(0)
        Temp.iter = ConstantTable2.ConstantHashValue(0)

        Temp.Alpha = nn(ConstantTable2.ConstantHashValue(2), rr)
        Temp.Power = nn(ConstantTable2.ConstantHashValue(1), rr)
        Temp.Ta = nn(ConstantTable2.ConstantHashValue(7), rr)
        Temp.Tf = nn(ConstantTable2.ConstantHashValue(15), rr)
        Temp.Shape = nn(ConstantTable2.ConstantHashValue(24), rr)
        ' T is the total study time, accrual plus follow-up.
        Temp.T = Temp.Ta + Temp.Tf

        Temp.N = nn(ConstantTable2.ConstantHashValue(12), rr)

        Select Case Temp.SolveFor
            Case ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12)
                ' The row's power cell is overwritten with KeyValue(87) after Temp.Power has
                ' already been read from it, so Temp keeps the value that was in the table.
                nn(ConstantTable2.ConstantHashValue(1), rr) = ConstantTable2.ConstantKeyValue(87)

                ' Every derived field is reset to KeyValue(9) first. Each formula below runs only
                ' when its inputs exceed KeyValue(5), so an input at or below that leaves the
                ' reset value in place for later guards to see.
                Temp.HR = ConstantTable2.ConstantKeyValue(9)
                Temp.L0 = ConstantTable2.ConstantKeyValue(9)
                Temp.L1 = ConstantTable2.ConstantKeyValue(9)
                Temp.M0 = ConstantTable2.ConstantKeyValue(9)
                Temp.M1 = ConstantTable2.ConstantKeyValue(9)
                Temp.S0 = ConstantTable2.ConstantKeyValue(9)
                Temp.S1 = ConstantTable2.ConstantKeyValue(9)

                Select Case Temp.LinType

                    ' LinType 0 gives both groups as L values. HR is their ratio, each M is
                    ' (log(KeyValue(8))/L)^(KeyValue(0)/Shape), and each S is exp(−L).
                    Case 0
                        Temp.L0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        Temp.L1 = nn(ConstantTable2.ConstantHashValue(6), rr)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.HR = Temp.L1 / Temp.L0
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L0) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L1) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.S0 = Math.Exp(-Temp.L0)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.S1 = Math.Exp(-Temp.L1)

                    ' LinType 1 gives L0 plus HR, so L1 is L0·HR; for example, L0 0.2 and HR 1.5
                    ' give L1 0.3. M and S then follow as in LinType 0.
                    Case 1
                        Temp.L0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        Temp.HR = nn(ConstantTable2.ConstantHashValue(6), rr)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.HR > ConstantTable2.ConstantKeyValue(5) Then Temp.L1 = Temp.L0 * Temp.HR
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L0) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L1) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.S0 = Math.Exp(-Temp.L0)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.S1 = Math.Exp(-Temp.L1)

                    ' LinType 2 gives both groups as M values. Each L is log(KeyValue(8)) divided
                    ' by M^Shape, and HR and S are then built from the two L values.
                    Case 2
                        Temp.M0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        Temp.M1 = nn(ConstantTable2.ConstantHashValue(6), rr)
                        Dim K2a, k2b As Double
                        If Temp.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            K2a = Temp.M0 ^ Temp.Shape
                            If K2a > ConstantTable2.ConstantKeyValue(5) Then Temp.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / K2a
                        End If
                        If Temp.M1 > ConstantTable2.ConstantKeyValue(5) Then
                            k2b = Temp.M1 ^ Temp.Shape
                            If k2b > ConstantTable2.ConstantKeyValue(5) Then Temp.L1 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / k2b
                        End If
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.HR = Temp.L1 / Temp.L0
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.S0 = Math.Exp(-Temp.L0)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.S1 = Math.Exp(-Temp.L1)

                    ' LinType 3 gives M0 plus HR. L0 comes from M0 as in LinType 2, L1 is L0·HR,
                    ' and M1 is then rebuilt from L1.
                    Case 3
                        Temp.M0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        Temp.HR = nn(ConstantTable2.ConstantHashValue(6), rr)
                        Dim K2a As Double
                        If Temp.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            K2a = Temp.M0 ^ Temp.Shape
                            If K2a > ConstantTable2.ConstantKeyValue(5) Then Temp.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / K2a
                        End If
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.HR > ConstantTable2.ConstantKeyValue(5) Then Temp.L1 = Temp.L0 * Temp.HR
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L1) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.S0 = Math.Exp(-Temp.L0)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.S1 = Math.Exp(-Temp.L1)

                    ' LinType 4 gives both groups as S values at time T0, and each L is
                    ' −log(S)/T0^Shape. For example, S0 0.5 and S1 0.25 give L1 exactly twice L0,
                    ' so HR is 2. If T0 does not exceed KeyValue(5), both L values keep their
                    ' reset.
                    Case 4
                        Temp.S0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        Temp.S1 = nn(ConstantTable2.ConstantHashValue(6), rr)
                        If Temp.S0 > ConstantTable2.ConstantKeyValue(5) And Temp.S1 > ConstantTable2.ConstantKeyValue(5) And Temp.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim P22 As Double

                            P22 = ConstantTable2.ConstantKeyValue(5)
                            If Temp.T0 > ConstantTable2.ConstantKeyValue(5) Then P22 = Temp.T0 ^ Temp.Shape
                            If P22 > ConstantTable2.ConstantKeyValue(5) Then
                                Temp.L0 = -Math.Log(Temp.S0) / P22
                                Temp.L1 = -Math.Log(Temp.S1) / P22
                                If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then
                                    Temp.HR = Temp.L1 / Temp.L0
                                Else
                                    Temp.HR = ConstantTable2.ConstantKeyValue(9)
                                End If
                            End If
                        End If
                        ' Recomputes HR from the two L values whether or not the block above ran.
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.HR = Temp.L1 / Temp.L0
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L0) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L1) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)

                    ' LinType 5 gives S0 plus HR. L0 comes from S0 and T0, and L1 is L0·HR. S1 is
                    ' then exp(−L1·T0^Shape), the survival at T0 rather than exp(−L1).
                    Case 5
                        Temp.S0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        Temp.HR = nn(ConstantTable2.ConstantHashValue(6), rr)
                        If Temp.S0 > ConstantTable2.ConstantKeyValue(5) And Temp.HR > ConstantTable2.ConstantKeyValue(5) And Temp.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim P22 As Double

                            P22 = ConstantTable2.ConstantKeyValue(5)
                            If Temp.T0 > ConstantTable2.ConstantKeyValue(5) Then P22 = Temp.T0 ^ Temp.Shape
                            If P22 > ConstantTable2.ConstantKeyValue(5) Then Temp.L0 = -Math.Log(Temp.S0) / P22
                        End If
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.HR > ConstantTable2.ConstantKeyValue(5) Then Temp.L1 = Temp.L0 * Temp.HR
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) And Temp.T0 > ConstantTable2.ConstantKeyValue(5) Then Temp.S1 = Math.Exp(-Temp.L1 * Temp.T0 ^ Temp.Shape)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L0) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L1) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                End Select
                ' Derived fields go back to their own columns of row rr. P1 and E1 are copied from
                ' whatever Temp already holds, since Ast1 never assigns them.
                nn(ConstantTable2.ConstantHashValue(3), rr) = Temp.HR

                nn(ConstantTable2.ConstantHashValue(25), rr) = Temp.L0
                nn(ConstantTable2.ConstantHashValue(31), rr) = Temp.M0
                nn(ConstantTable2.ConstantHashValue(18), rr) = Temp.S0
                nn(ConstantTable2.ConstantHashValue(4), rr) = Temp.L1
                nn(ConstantTable2.ConstantHashValue(48), rr) = Temp.M1
                nn(ConstantTable2.ConstantHashValue(67), rr) = Temp.S1
                nn(ConstantTable2.ConstantHashValue(120), rr) = Temp.P1
                nn(ConstantTable2.ConstantHashValue(121), rr) = Temp.E1

            ' Solving for the second group. L1 is only a starting value taken from L0: it is L0
            ' divided by KeyValue(8) when SearchLower is 0, and L0 times KeyValue(33) otherwise.
            Case ConstantTable2.ConstantHashValue(6)
                Temp.HR = ConstantTable2.ConstantKeyValue(9)
                Temp.L0 = ConstantTable2.ConstantKeyValue(9)
                Temp.L1 = ConstantTable2.ConstantKeyValue(9)
                Temp.M0 = ConstantTable2.ConstantKeyValue(9)
                Temp.M1 = ConstantTable2.ConstantKeyValue(9)
                Temp.S0 = ConstantTable2.ConstantKeyValue(9)
                Temp.S1 = ConstantTable2.ConstantKeyValue(9)

                Select Case Temp.LinType

                    ' LinType 0 and 1 share a branch because only the first group's L value is
                    ' read from the table in this mode.
                    Case 0, 1
                        Temp.L0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        If Temp.SearchLower = 0 Then
                            Temp.L1 = Temp.L0 / ConstantTable2.ConstantKeyValue(8)
                        Else
                            Temp.L1 = Temp.L0 * ConstantTable2.ConstantKeyValue(33)
                        End If
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.HR = Temp.L1 / Temp.L0
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L0) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L1) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.S0 = Math.Exp(-Temp.L0)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.S1 = Math.Exp(-Temp.L1)

                    ' LinType 2 and 3 start from M0. L0 must be computed before the starting
                    ' value, because L1 is derived from it.
                    Case 2, 3
                        Temp.M0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        Dim K2a As Double
                        If Temp.M0 > ConstantTable2.ConstantKeyValue(5) Then
                            K2a = Temp.M0 ^ Temp.Shape
                            If K2a > ConstantTable2.ConstantKeyValue(5) Then Temp.L0 = Math.Log(ConstantTable2.ConstantKeyValue(8)) / K2a
                        End If
                        If Temp.SearchLower = 0 Then
                            Temp.L1 = Temp.L0 / ConstantTable2.ConstantKeyValue(8)
                        Else
                            Temp.L1 = Temp.L0 * ConstantTable2.ConstantKeyValue(33)
                        End If
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L1) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.HR = Temp.L1 / Temp.L0
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.S0 = Math.Exp(-Temp.L0)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.S1 = Math.Exp(-Temp.L1)

                    ' LinType 4 and 5 start from S0 at T0. If S0 or T0 does not exceed
                    ' KeyValue(5), L0 stays at KeyValue(9) and the starting L1 is built from that.
                    Case 4, 5
                        Temp.S0 = nn(ConstantTable2.ConstantHashValue(8), rr)
                        If Temp.S0 > ConstantTable2.ConstantKeyValue(5) And Temp.T0 > ConstantTable2.ConstantKeyValue(5) Then
                            Dim P22 As Double

                            P22 = ConstantTable2.ConstantKeyValue(5)
                            If Temp.T0 > ConstantTable2.ConstantKeyValue(5) Then P22 = Temp.T0 ^ Temp.Shape
                            If P22 > ConstantTable2.ConstantKeyValue(5) Then Temp.L0 = -Math.Log(Temp.S0) / P22
                        End If
                        If Temp.SearchLower = 0 Then
                            Temp.L1 = Temp.L0 / ConstantTable2.ConstantKeyValue(8)
                        Else
                            Temp.L1 = Temp.L0 * ConstantTable2.ConstantKeyValue(33)
                        End If
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) And Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.HR = Temp.L1 / Temp.L0
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) And Temp.T0 > ConstantTable2.ConstantKeyValue(5) Then Temp.S1 = Math.Exp(-Temp.L1 * Temp.T0 ^ Temp.Shape)
                        If Temp.L0 > ConstantTable2.ConstantKeyValue(5) Then Temp.M0 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L0) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then Temp.M1 = (Math.Log(ConstantTable2.ConstantKeyValue(8)) / Temp.L1) ^ (ConstantTable2.ConstantKeyValue(0) / Temp.Shape)
                End Select
                nn(ConstantTable2.ConstantHashValue(3), rr) = Temp.HR

                nn(ConstantTable2.ConstantHashValue(25), rr) = Temp.L0
                nn(ConstantTable2.ConstantHashValue(31), rr) = Temp.M0
                nn(ConstantTable2.ConstantHashValue(18), rr) = Temp.S0
                nn(ConstantTable2.ConstantHashValue(4), rr) = Temp.L1
                nn(ConstantTable2.ConstantHashValue(48), rr) = Temp.M1
                nn(ConstantTable2.ConstantHashValue(67), rr) = Temp.S1
                nn(ConstantTable2.ConstantHashValue(120), rr) = Temp.P1
                nn(ConstantTable2.ConstantHashValue(121), rr) = Temp.E1
        End Select

        ' Old1 and Old2 reset for every row, whatever SolveFor is.
        Temp.Old1 = ConstantTable2.ConstantKeyValue(9)
        Temp.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Solves the sample size N for the target Power and Alpha, then sets PowerTrial to the power
    ''' that the rounded-up N gives. If L1 does not exceed KeyValue(5), PowerTrial becomes
    ''' KeyValue(5) and N becomes KeyValue(9).
    ''' </summary>
    Public Sub ComputePowerTrial(ByRef Temp As PowerTypes.LogRank1SdType)

        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then

            Dim U As Double
            ' U and P6 are integrals from KeyValue(5) to Ta+Tf of quantities chosen by the
            ' selector keys HashValue(4) and HashValue(31). Both use the two group L values and
            ' Shape, and both are scaled by HR to give U4 and P4.
            U = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantKeyValue(5), Temp.Ta + Temp.Tf, Temp.L0, Temp.L1, Temp.Shape, Temp.Ta, Temp.Tf, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))

            Dim U4 As Double
            Dim U3 As Double
            Dim P4 As Double
            Dim P6 As Double
            Dim RT As Double
            Dim RS As Double
            Dim S As Double
            Dim T As Double
            Dim Sides As Double
            Dim OALPHA As Double
            Dim ZBETA As Double
            Dim XX As Double

            U4 = U * Temp.HR

            P6 = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(31), ConstantTable2.ConstantKeyValue(5), Temp.Ta + Temp.Tf, Temp.L0, Temp.L1, Temp.Shape, Temp.Ta, Temp.Tf, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))
            P4 = P6 * Temp.HR

            U3 = U

            T = Math.Sqrt(Math.Abs(U3))
            ' S combines U, U4, P6 and P4 into the spread term. Math.Abs keeps both square roots
            ' defined if the inner sums come out negative.
            S = Math.Sqrt(Math.Abs(U4 - U4 * U4 + ConstantTable2.ConstantKeyValue(8) * P6 - U * U - ConstantTable2.ConstantKeyValue(8) * P4 + ConstantTable2.ConstantKeyValue(8) * U * U4))
            ' RT equals U·(HR − 1). It is the effect term that divides into N, and its sign
            ' depends on whether HR is above or below 1.
            RT = U4 - U3

            Sides = ConstantTable2.ConstantKeyValue(0)
            ' Sides stays KeyValue(0) unless AltHypo equals HashValue(12). In that case Alpha is
            ' divided by KeyValue(8) before its quantile is taken.
            If Temp.AltHypo = ConstantTable2.ConstantHashValue(12) Then Sides = ConstantTable2.ConstantKeyValue(8)

            OALPHA = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha / Sides

            RS = ApproximationMath.StandardNormalQuantile(OALPHA)
            XX = ApproximationMath.StandardNormalQuantile(Temp.Power)
            ' N is ((T·RS + S·XX)/RT) raised to KeyValue(8), then rounded up to a whole count; for
            ' example, 47.2 becomes 48.
            Temp.N = Math.Ceiling(((T * RS + S * XX) / RT) ^ ConstantTable2.ConstantKeyValue(8))
            Temp.P1 = U4
            ' E1 scales U4 by the solved N.
            Temp.E1 = U4 * Temp.N
            ' When HR is L1/L0 and U is positive, RT has the sign of L1 − L0. The two branches
            ' then make the √N·RT/S term count the same way in either direction.
            If Temp.L0 < Temp.L1 Then
                ZBETA = -T / S * RS + Math.Sqrt(Temp.N) * RT / S
            Else
                ZBETA = -T / S * RS - Math.Sqrt(Temp.N) * RT / S
            End If
            ' The power is computed from the rounded N, not the exact one, so it can sit slightly
            ' above the target Power.
            Temp.PowerTrial = ApproximationMath.StandardNormalCdf(ZBETA)
        Else
            Temp.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            Temp.N = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same statistics as ComputePowerTrial but takes N as given: no quantile of Power is
    ''' used, E1 scales by the existing N, and only PowerTrial is produced. If L1 does not exceed
    ''' KeyValue(5), PowerTrial becomes KeyValue(5) and N is left unchanged.
    ''' </summary>
    Public Sub ComputePowerTrialAlt(ByRef Temp As PowerTypes.LogRank1SdType)

        If Temp.L1 > ConstantTable2.ConstantKeyValue(5) Then

            Dim U As Double
            U = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(4), ConstantTable2.ConstantKeyValue(5), Temp.Ta + Temp.Tf, Temp.L0, Temp.L1, Temp.Shape, Temp.Ta, Temp.Tf, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))

            Dim U4 As Double
            Dim U3 As Double
            Dim P4 As Double
            Dim P6 As Double
            Dim RT As Double
            Dim RS As Double
            Dim S As Double
            Dim T As Double
            Dim Sides As Double
            Dim OALPHA As Double
            Dim ZBETA As Double

            U4 = U * Temp.HR

            P6 = CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(31), ConstantTable2.ConstantKeyValue(5), Temp.Ta + Temp.Tf, Temp.L0, Temp.L1, Temp.Shape, Temp.Ta, Temp.Tf, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))
            P4 = P6 * Temp.HR

            U3 = U

            T = Math.Sqrt(Math.Abs(U3))

            ' P1 and E1 are set before S here. The order has no effect, since neither feeds S or
            ' ZBETA.
            Temp.P1 = U4
            Temp.E1 = U4 * Temp.N

            S = Math.Sqrt(Math.Abs(U4 - U4 * U4 + ConstantTable2.ConstantKeyValue(8) * P6 - U * U - ConstantTable2.ConstantKeyValue(8) * P4 + ConstantTable2.ConstantKeyValue(8) * U * U4))
            RT = U4 - U3

            Sides = ConstantTable2.ConstantKeyValue(0)
            If Temp.AltHypo = ConstantTable2.ConstantHashValue(12) Then Sides = ConstantTable2.ConstantKeyValue(8)

            OALPHA = ConstantTable2.ConstantKeyValue(0) - Temp.Alpha / Sides

            RS = ApproximationMath.StandardNormalQuantile(OALPHA)
            ' The same sign switch as in ComputePowerTrial, applied to the given N.
            If Temp.L0 < Temp.L1 Then
                ZBETA = -T / S * RS + Math.Sqrt(Temp.N) * RT / S
            Else
                ZBETA = -T / S * RS - Math.Sqrt(Temp.N) * RT / S
            End If
            Temp.PowerTrial = ApproximationMath.StandardNormalCdf(ZBETA)
        Else
            Temp.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub
End Module
