''' <summary>
''' Computes a normal-approximation power for a linear contrast across G group proportions with
''' cluster size M, correlation Rho and a missing fraction, and searches for the total N.
''' GEETADCR3GMain brackets N and splits each trial N into per-group counts Ki using the fractions
''' in Ri.R, with Ki(0) holding their sum. It then calls GEETADCR3GCntl, which moves each group mean
''' onto the ln(p/(K0−p)) scale through Beta, builds or reads the contrast coefficients, and sets
''' ActualPower in the same record.
''' </summary>
Module PowerSolver13
    'Controller for Computing Responses
    Private Sub GEETADCR3GCntl(ByRef data As SampleSizeCalc.GEETADCR3GConDetailType)
        Dim i As Integer
        Dim Z() As Double
        Dim nB, ZAlpha, SigmaAMa As Double
        Dim k, r As Integer
        Dim s, temp1, mB, sample As Double
        'Local

        If data.G < ConstantTable2.ConstantHashValue(2) Then
            data.ErrFlag = 1
            data.ErrMsg = StringTable.GetText(1245177)
            Exit Sub
        End If


        ' Arrays are sized G+1 and used at indices 1..G.
        Dim a() As Double = New Double(data.G) {}
        Dim AA() As Double = New Double(data.G) {}

        'Transform mean to Beta mean
        Dim AMean As Double = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To data.G
            AA(i) = Beta(data.Mu(i))
            AMean = AMean + AA(i)
        Next i
        ' For this InType, coefficients are generated as the centred transformed means AA(i)−mean
        ' divided by the largest absolute deviation, so the largest coefficient has magnitude 1.
        ' They are written back to Con.Coef, and when all means are equal, Coef keeps its earlier
        ' values.
        If data.Con.InType = ConstantTable2.ConstantHashValue(15) Then
            Dim MeanA As Double = AMean / data.G
            Dim C As Double = ConstantTable2.ConstantKeyValue(5)
            For i = 1 To data.G
                a(i) = AA(i) - MeanA
                If C < System.Math.Abs(a(i)) Then
                    C = System.Math.Abs(a(i))
                End If
            Next
            If C > ConstantTable2.ConstantKeyValue(5) Then
                For i = 1 To data.G
                    a(i) = a(i) / C
                    data.Con.Coef(i) = a(i)
                Next i
            End If
        End If
        For i = 1 To data.G
            a(i) = data.Con.Coef(i)
        Next i

        Dim m() As Double = New Double(data.G) {}
        Dim SUMaMu As Double = ConstantTable2.ConstantKeyValue(5)
        Dim SUMaC As Double = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To data.G
            ' m(i) is group i's share of the total count Ki(0); a total that is not above the
            ' key-5 value gives zero shares.
            If data.Ki(0) > ConstantTable2.ConstantKeyValue(5) Then
                m(i) = data.Ki(i) / data.Ki(0)
            Else
                m(i) = ConstantTable2.ConstantKeyValue(5)
            End If
            ' SUMaMu is the contrast on the transformed scale and serves as the effect size;
            ' SUMaC, on the raw means, is used only to set CB.
            SUMaMu = SUMaMu + a(i) * AA(i)
            SUMaC = SUMaC + a(i) * data.Mu(i)
        Next i

        data.CB = System.Math.Abs(SUMaC)

        Z = New Double(data.G) {}
        ' nB is the cluster factor ((M−K0)·Rho+K0) divided by M times the retained fraction
        ' K0−Miss.
        nB = ((data.M - ConstantTable2.ConstantKeyValue(0)) * data.Rho + ConstantTable2.ConstantKeyValue(0)) / (data.M * (ConstantTable2.ConstantKeyValue(0) - data.Miss))
        k = data.G
        r = 1
        While r <= k
            ' Z(r) = (K0+e^β)²·nB/(m(r)·e^β), so a group's contribution grows as its share m(r)
            ' shrinks; a zero share gives the key-5 value instead of a division.
            mB = System.Math.Exp(AA(r))
            s = (ConstantTable2.ConstantKeyValue(0) + mB) * (ConstantTable2.ConstantKeyValue(0) + mB) * nB
            temp1 = m(r) * mB
            If temp1 > ConstantTable2.ConstantKeyValue(5) Then
                Z(r) = s / temp1
            Else
                Z(r) = ConstantTable2.ConstantKeyValue(5)
            End If

            r += 1
        End While

        Dim NM As Double = ConstantTable2.ConstantKeyValue(5)
        Dim n As Integer
        For n = 1 To data.G
            NM = NM + Z(n) * a(n) * a(n)
        Next n

        ' NM = (Σa·β)²/Σ Z·a², which Ki(0) scales before the square root; the critical value comes
        ' from K0−Alpha/K8, and only the upper tail enters the power.
        NM = SUMaMu * SUMaMu / NM
        sample = ConstantTable2.ConstantKeyValue(0) - data.Alpha / ConstantTable2.ConstantKeyValue(8)
        ZAlpha = ApproximationMath.StandardNormalQuantile(sample)
        SigmaAMa = System.Math.Sqrt(System.Math.Abs(data.Ki(0) * NM)) - ZAlpha
        data.ActualPower = ApproximationMath.StandardNormalCdf(SigmaAMa)
    End Sub

    ''' <summary>
    ''' Returns ln(p/(K0−p)). Out-of-range inputs are replaced by the table values at keys 62 and
    ''' 100 and recomputed, so the recursion ends only if those values lie strictly inside the
    ''' range.
    ''' </summary>
    Private Function Beta(ByVal propin As Double) As Double
        Dim Bet As Double = ConstantTable2.ConstantKeyValue(5)
        If propin <= ConstantTable2.ConstantKeyValue(5) Then
            Bet = Beta(ConstantTable2.ConstantKeyValue(62))
        Else
            If propin >= ConstantTable2.ConstantKeyValue(0) Then
                Bet = Beta(ConstantTable2.ConstantKeyValue(100))
            Else
                Bet = propin / (ConstantTable2.ConstantKeyValue(0) - propin)
                Bet = System.Math.Log(Bet)
            End If
        End If
        Beta = Bet
    End Function

    ''' <summary>
    ''' Uses the same bracketing steps as the correlated-proportion search. Per trial, Ki is rebuilt
    ''' with Ki(J) = |Fix(R(J)·N)|, so truncation can leave the sum Ki(0) below N. Bounds and Done
    ''' are not changed here.
    ''' </summary>
    Private Sub GEETADCR3GMain(ByRef con2 As SampleSizeCalc.GEETADCR3GConDetailType, ByRef frmp As PASS_2025.PanelFrm)
        Dim Bin As StatModels.BinInfo
        Dim Dif As Double
        Dim N As Double
        Dim I As Integer
        Dim J As Integer
        Dim LogMode As Integer

        FormNavigator.ClampToRange(Bin.Precision)
        Bin.BinCount = ConstantTable2.ConstantHashValue(2)
        Bin.LowerN = ConstantTable2.ConstantKeyValue(0)
        Bin.UpperN = GlobalState.MaxN
        Bin.Iteration = 0
        Do
            Bin.Iteration += 1
            Dif = Bin.UpperN - Bin.LowerN
            If Dif <= ConstantTable2.ConstantKeyValue(0) Then
                Bin.LowerN = Bin.UpperN
                Dif = ConstantTable2.ConstantKeyValue(5)
            End If
            If Dif > ConstantTable2.ConstantKeyValue(42) Then
                N = Fix(Bin.LowerN + Dif * ConstantTable2.ConstantKeyValue(43))
            ElseIf Dif > ConstantTable2.ConstantKeyValue(44) Then
                N = Fix(Bin.LowerN + Dif * ConstantTable2.ConstantKeyValue(45))
            ElseIf Dif > ConstantTable2.ConstantKeyValue(46) Then
                N = Fix(Bin.LowerN + Dif * ConstantTable2.ConstantKeyValue(47))
            Else
                N = Fix((Bin.LowerN + Bin.UpperN) / ConstantTable2.ConstantKeyValue(8))
            End If
            con2.Ki = New Double(con2.G) {}
            con2.Ki(0) = ConstantTable2.ConstantKeyValue(5)
            I = con2.G
            For J = 1 To I
                con2.Ki(J) = System.Math.Abs(-Fix(con2.Ri.R(J) * N))
                con2.Ki(0) += con2.Ki(J)
            Next J
            GEETADCR3GCntl(con2)
            Bin.Power = con2.Power
            Bin.Weight = con2.ActualPower
            Bin.TrialN = N
            LogMode = 0
            LogWriter.WriteBinLog(LogMode, Bin, frmp)
        Loop Until (Bin.LowerN = Bin.UpperN) Or Bin.Done
    End Sub

    Private Enum StepCode As Integer
        Initialize = 1
        N = 2
        Bounds = 3
        Accumulate = 4
        M = 5
        Iterate = 6
        Converge = 7
        Scale = 8
        Variance = 9
        Integrate = 10
        Gradient = 11
        Residual = 12
        Finalize = 13
        Report = 14
    End Enum
End Module
