Friend Module ActualPowerCalc
    ''' <summary>
    ''' Sigi(j) is group j's share of the total in Ki(0), and Omega is the share-weighted mean of
    ''' Mu. Ki(0) must hold the sum of Ki(1..G), as the search below sets it.
    ''' </summary>
    Private Sub P1GEETADCR3GFindSigmaM(ByRef GeetaT1 As SampleSizeCalc.GEETADCR3GConDetailType)
        'sets the standard deviation SigmaM and the actual power

        Dim Sigi(GeetaT1.G) As Double
        Dim Omega As Double
        Dim Ibaseg As Integer
        Dim i, j As Integer
        Dim SumPhi As Double

        Omega = ConstantTable2.ConstantKeyValue(5)

        For j = 1 To GeetaT1.G
            If GeetaT1.Ki(ConstantTable2.ConstantHashValue(0)) > ConstantTable2.ConstantKeyValue(5) Then
                Sigi(j) = GeetaT1.Ki(j) / GeetaT1.Ki(ConstantTable2.ConstantHashValue(0))
            Else
                Sigi(j) = ConstantTable2.ConstantKeyValue(5)
            End If
            Omega = Omega + Sigi(j) * GeetaT1.Mu(j)
        Next j

        ' Ibaseg = G - 1 is used as a divisor and passed to the approximations, so G must be at
        ' least 2.
        Ibaseg = GeetaT1.G - 1

        Dim Gm0i, Gm1i, LnMu0 As Double
        Dim Alpha, Psi, Sigma2 As Double
        Dim Ja1 As Integer

        LnMu0 = Math.Log(Omega)

        SumPhi = ConstantTable2.ConstantKeyValue(5)

        Ja1 = GeetaT1.G

        For i = 1 To Ja1
            Gm0i = GeetaT1.Mu(i) * (LnMu0 - System.Math.Log(GeetaT1.Mu(i)))
            Gm1i = GeetaT1.Mu(i) - Omega
            SumPhi = SumPhi + (Gm0i + Gm1i) * Sigi(i)
        Next i

        GeetaT1.SigmaM = System.Math.Sqrt(System.Math.Abs((ConstantTable2.ConstantKeyValue(48) / Ibaseg) * SumPhi))

        ' Written as Not (x > t) so that a NaN SigmaM also takes this exit.
        If Not (GeetaT1.SigmaM > ConstantTable2.ConstantKeyValue(5)) Then
            GeetaT1.ActualPower = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        Alpha = ConstantTable2.ConstantKeyValue(0) - GeetaT1.Alpha
        Psi = ApproximationMath.ChiSquareInverseCdf(Alpha, CDbl(Ibaseg))
        Sigma2 = GeetaT1.SigmaM * GeetaT1.SigmaM * GeetaT1.Ki(ConstantTable2.ConstantHashValue(0)) * Ibaseg

        GeetaT1.ActualPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.NoncentralChiSquareCdf(Psi, CDbl(Ibaseg), Sigma2)

    End Sub

    ''' <summary>
    ''' Each pass picks WaarDelta inside [BracketLow, BracketHigh], using a step fraction chosen by the width of
    ''' the range. It then sets Ki from it, computes power, and logs the bin. This routine changes
    ''' BracketLow only when the range falls to the threshold. The loop ends only when BracketLow equals BracketHigh or
    ''' SearchDone is set.
    ''' </summary>
    Private Sub P1GEETADCR3GSearchFollowupTime(ByRef GeetaT1 As SampleSizeCalc.GEETADCR3GConDetailType, ByRef b As PASS_2025.PanelFrm)
        'searches stepwise for the follow-up time
        'calculates average death frequencies Ki(i)

        Dim ulsrng As StatModels.BinInfo
        FormNavigator.ClampToRange(ulsrng.StepLimit)
        ulsrng.BinCount = ConstantTable2.ConstantHashValue(2)
        ulsrng.BracketLow = ConstantTable2.ConstantKeyValue(0)
        ulsrng.BracketHigh = GlobalState.SampleSizeCeiling
        ulsrng.SearchPass = ConstantTable2.ConstantHashValue(0)

        Dim Range As Double
        Dim WaarDelta As Double
        Dim ibin As Integer
        Dim i As Integer

NextIt:
        ulsrng.SearchPass += 1

        Range = ulsrng.BracketHigh - ulsrng.BracketLow

        ' A collapsed or inverted range is pinned to BracketHigh, which also satisfies the exit test
        ' below.
        If Range <= ConstantTable2.ConstantKeyValue(0) Then
            ulsrng.BracketLow = ulsrng.BracketHigh
            Range = ConstantTable2.ConstantKeyValue(5)
        End If


        If Range > ConstantTable2.ConstantKeyValue(42) Then

            WaarDelta = Fix(ulsrng.BracketLow + Range * ConstantTable2.ConstantKeyValue(43))

        ElseIf Range > ConstantTable2.ConstantKeyValue(44) Then

            WaarDelta = Fix(ulsrng.BracketLow + Range * ConstantTable2.ConstantKeyValue(45))

        ElseIf Range > ConstantTable2.ConstantKeyValue(46) Then

            WaarDelta = Fix(ulsrng.BracketLow + Range * ConstantTable2.ConstantKeyValue(47))

        Else

            WaarDelta = Fix((ulsrng.BracketLow + ulsrng.BracketHigh) / ConstantTable2.ConstantKeyValue(8))

        End If

        ' ReDim discards the previous Ki, so the total at index 0 restarts from the fallback on
        ' every pass.
        ReDim GeetaT1.Ki(0 To GeetaT1.G)

        GeetaT1.Ki(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)

        For i = 1 To GeetaT1.G
            ' Fix truncates toward zero and Abs keeps counts non-negative. For example, R = 0.3
            ' with WaarDelta = 47 gives 14.1, which becomes 14.
            GeetaT1.Ki(i) = System.Math.Abs(-Fix(GeetaT1.Ri.R(i) * WaarDelta))
            GeetaT1.Ki(ConstantTable2.ConstantHashValue(0)) += GeetaT1.Ki(i)
        Next i

        P1GEETADCR3GFindSigmaM(GeetaT1)

        ulsrng.Power = GeetaT1.Power
        ulsrng.Weight = GeetaT1.ActualPower

        ulsrng.TrialValue = WaarDelta

        ibin = ConstantTable2.ConstantHashValue(0)
        LogWriter.WriteBinLog(ibin, ulsrng, b)

        If (ulsrng.BracketLow = ulsrng.BracketHigh) Or ulsrng.SearchDone Then 'search finished
            Exit Sub
        End If

        GoTo NextIt

    End Sub

    Private Enum SearchStage As Integer
        Initial = 1
        Sample = 2
        Second = 3
        Third = 4
        Fourth = 5
        Fifth = 6
        Sixth = 7
        Seventh = 8
        Eighth = 9
        Ninth = 10
        Tenth = 11
    End Enum

End Module
