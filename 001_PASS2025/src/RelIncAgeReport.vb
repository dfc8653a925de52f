''' <summary>
''' SCCSComputations replaces out-of-range Alpha and zero Tr with table constants and stores the
''' detail parameters into column J of PAC. RelIncSCCS computes power over L age intervals. It keeps
''' only intervals with positive exposure, rate and length, derives each interval's share and
''' weight, and accumulates the A and B terms. Power then comes from a normal approximation using N,
''' A, B and a two-sided critical value.
''' </summary>
Module RelIncAgeReport
    Private Sub SCCSComputations(ByRef Det As PowerTypes.RelIncSCCSAgeDetailType, ByRef PAC As Double(,))
        Det.Finish = 0
        Det.iter = 0
        Det.Old1 = ConstantTable2.ConstantKeyValue(9)
        Det.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' An Alpha outside the open range 0 to 1 is replaced before it is stored, so later
        ' quantile calls get a usable level.
        If Det.Alpha <= 0 Then
            Det.Alpha = ConstantTable2.ConstantKeyValue(55)
        End If
        If Det.Alpha >= 1 Then Det.Alpha = ConstantTable2.ConstantKeyValue(60)
        If Det.Tr = 0 Then Det.Tr = ConstantTable2.ConstantKeyValue(47)
        PAC(2, Det.J) = Det.Alpha 'Parameter stored
        PAC(1, Det.J) = Det.Power 'Parameter stored
        PAC(4, Det.J) = Det.Tr
        PAC(ConstantTable2.ConstantHashValue(15), Det.J) = Det.Rho
        PAC(3, Det.J) = Det.N
    End Sub


    Private Sub RelIncSCCS(ByRef Det As PowerTypes.RelIncSCCSAgeHoldType, ByVal L As Integer)
        Dim K As Integer
        Dim ZCrit, Zt As Double

        ''****** Replaces RELINCO1

        Det.Detail.Estar = Det.Detail.Tr
        Det.Detail.SumEjRhoj = 0 ' J1 in RELINCO1
        Det.Detail.P0 = 0

        ' P0 first sums the exposure proportions of valid intervals and is then turned into the
        ' unexposed share; Pj 0.2 and 0.3 give P0 = 0.5.
        For K = 1 To L
            With Det.AgeIntervals(K)
                .IntOK = 0
                If .PropExpo > 0 And .ASRI > 0 And .IntLength > 0 Then
                    .IntOK = 1
                    .Pj = .PropExpo
                    Det.Detail.P0 = Det.Detail.P0 + .Pj
                    .Rhoj = .ASRI 'J5 in RELINCO1
                    .Ej = .IntLength 'L6 in RELINCO1
                    Det.Detail.SumEjRhoj = Det.Detail.SumEjRhoj + .Rhoj * .Ej 'J1 in RELINCO1
                End If
            End With
        Next K

        Det.Detail.P0 = 1 - Det.Detail.P0

        ' With no valid interval the sum is zero, and PowerTrial takes the table constant instead.
        If Det.Detail.SumEjRhoj > 0 Then
            Det.Detail.SumPs = 0 'J3 in RELINCO1
            For K = 1 To L
                With Det.AgeIntervals(K)
                    If .IntOK = 1 Then
                        ' Rj splits Estar in proportion to Rhoj*Ej; rates 1 and 2 with lengths 2
                        ' and 1 give a sum of 4, so Estar 1 yields Rj 0.25 and 0.5.
                        .Rj = .Rhoj * Det.Detail.Estar / Det.Detail.SumEjRhoj
                        .RjRho = .Rj * Det.Detail.Rho
                        .RjRho1mRj = .RjRho + 1 - .Rj
                        'J2 in RELINCO1
                        Det.Detail.SumPs = Det.Detail.SumPs + .RjRho1mRj * .Pj
                        ' A zero denominator skips PIj, so it keeps its earlier value.
                        If .RjRho1mRj = 0 Then Continue For
                        .PIj = .RjRho / .RjRho1mRj
                    End If
                End With
            Next K

            For K = 1 To L
                With Det.AgeIntervals(K)
                    If .IntOK = 1 Then
                        ' Vj weights are each interval's share of P0 + SumPs, which is why SumPs
                        ' must be complete first.
                        .Vj = (.Pj * .RjRho1mRj) / (Det.Detail.P0 + Det.Detail.SumPs)
                    End If
                End With
            Next K
            ' Beta is the log of Rho, so A and B are built on the log scale and Rho must be
            ' positive.
            Det.Detail.Beta = Math.Log(Det.Detail.Rho)
            Det.Detail.A = 0
            Det.Detail.B = 0

            For K = 1 To L
                With Det.AgeIntervals(K)
                    If .IntOK = 1 Then
                        Det.Detail.A = Det.Detail.A + .Vj * (.PIj * Det.Detail.Beta - Math.Log((.Rj * Math.Exp(Det.Detail.Beta) + 1 - .Rj)))
                        Det.Detail.B = Det.Detail.B + .Vj * .PIj * (1 - .PIj)
                    End If
                End With
            Next K
            ' A is doubled before B is scaled by Beta^2/A, so B uses the doubled A and the order
            ' matters.
            Det.Detail.A = Det.Detail.A * 2
            Det.Detail.B = Det.Detail.B * (Det.Detail.Beta * Det.Detail.Beta / Det.Detail.A)

            ZCrit = ApproximationMath.StandardNormalQuantile(1 - Det.Detail.Alpha / 2)
            If Det.Detail.B > 0 Then
                ' Zt = (sqrt(N*A) - ZCrit)/sqrt(B), and power is its normal CDF.
                Zt = (Math.Sqrt(System.Math.Abs(Det.Detail.N * Det.Detail.A)) - ZCrit) / Math.Sqrt(System.Math.Abs(Det.Detail.B))
                Det.Detail.PowerTrial = ApproximationMath.StandardNormalCdf(Zt)
            Else
                Det.Detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            Det.Detail.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub
End Module
