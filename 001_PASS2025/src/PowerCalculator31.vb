' Computes the power of a two-sided z test for a split-mouth design with N times M pairs, from the
' mean difference Delta, the standard deviation Sigma and a correlation model chosen by RhoType.
' It fills Con.ES, Con.PowerTrial and Con.BetaTrial on the shared ByRef record.
Imports System.Math

Module PowerCalculator31
    Private Sub SplitMouthRun(ByRef Con As SampleSizeCalc.SplitMouthConDetailType)
        Dim Power1 As Double, Power2 As Double
        Dim A As Double, B As Double
        Dim MR As Double, NR2 As Double, Drx As Double
        Dim Phix1 As Double, Phix2 As Double
        'Both N and M are pairs; design has N*M pairs
        A = Con.Alpha / ConstantTable2.ConstantKeyValue(8)
        Power1 = ApproximationMath.StandardNormalQuantile(A)
        B = ConstantTable2.ConstantKeyValue(0) - A
        Power2 = ApproximationMath.StandardNormalQuantile(B)
        ' When Sigma is not above the key-5 constant, ES is set from the key-9 constant rather
        ' than dividing.
        If Con.Sigma > ConstantTable2.ConstantKeyValue(5) Then
            Con.ES = Con.Delta / Con.Sigma
        Else
            Con.ES = ConstantTable2.ConstantKeyValue(9)
        End If
        ' Type 1 uses a single correlation Rho; type 2 uses RhoW and RhoB weighted by M. Any other
        ' RhoType leaves PowerTrial and BetaTrial unchanged.
        Select Case Con.RhoType
            Case 1
                ' NR2 grows with the number of pairs times the squared difference, for example N =
                ' 10, M = 4, Delta = 2 gives 10 * 4 * 4 = 160.
                NR2 = Con.N * Con.M * Con.Delta * Con.Delta
                MR = ConstantTable2.ConstantKeyValue(8) * Con.Sigma * Con.Sigma * (ConstantTable2.ConstantKeyValue(0) - Con.Rho)
                ' A zero variance term would divide by zero, so power is set to the key-5 constant
                ' and beta to the key-0 constant, and the routine returns at once.
                If MR = ConstantTable2.ConstantKeyValue(5) Then
                    Con.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                    Con.BetaTrial = ConstantTable2.ConstantKeyValue(0)
                    Exit Sub
                End If
                Drx = Sqrt(Abs(NR2 / MR))
                B = Drx - Power2
                Phix1 = ApproximationMath.StandardNormalCdf(B)
                B = Power1 - Drx
                Phix2 = ApproximationMath.StandardNormalCdf(B)
                ' Power adds the chance of landing in each rejection tail: above the upper
                ' critical value and below the lower one.
                Con.PowerTrial = Phix1 + Phix2
                Con.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Con.PowerTrial
            Case 2
                NR2 = Con.N * Con.M * Con.Delta * Con.Delta
                MR = ConstantTable2.ConstantKeyValue(8) * Con.Sigma * Con.Sigma * (ConstantTable2.ConstantKeyValue(0) + (Con.M - ConstantTable2.ConstantKeyValue(0)) * Con.RhoW - Con.M * Con.RhoB)
                If MR = ConstantTable2.ConstantKeyValue(5) Then
                    Con.PowerTrial = ConstantTable2.ConstantKeyValue(5)
                    Con.BetaTrial = ConstantTable2.ConstantKeyValue(0)
                    Exit Sub
                End If
                Drx = Sqrt(Abs(NR2 / MR))
                B = Drx - Power2
                Phix1 = ApproximationMath.StandardNormalCdf(B)
                B = Power1 - Drx
                Phix2 = ApproximationMath.StandardNormalCdf(B)
                Con.PowerTrial = Phix1 + Phix2
                Con.BetaTrial = ConstantTable2.ConstantKeyValue(0) - Con.PowerTrial
        End Select
    End Sub

    Private Enum ParameterKind
        Unknown = 0
        Power = 1
        Alpha = 2
        N = 3
        M = 4
        Sigma = 5
        Delta = 6
        Rho = 7
        RhoW = 8
        RhoB = 9
        Miss = 10
    End Enum

    Private Enum SplitMouthKind
        Unit = 1
        N = 2
        M = 3
        Spread = 4
        Deviation = 5
        Ratio = 6
        RatioW = 7
        RatioB = 8
        Gamma = 9
        Beta = 10
    End Enum
End Module
