' Computes one-way test power from a OneWayDetailType record passed by reference, and also holds a
' delimiter-based label builder. ComputePower weights each group by its share of Ni(0) divided by
' Si squared, forms weighted sums of squares for Mu and Ei, derives a Welch-style denominator df,
' and writes Sigma, F0, F1 and ActualPower back.
Imports System.Math

Friend Module OneWayStatsPartC

    ''' <summary>
    ''' AStr is returned unchanged unless both splits give exactly two 1-based pieces. A Ch of 0
    ''' joins the pieces around a separator; any other Ch keeps the first piece.
    ''' </summary>
    Private Function BuildGroupLabel(ByVal Ch As Integer, ByVal AStr As String) As String
        Dim ASplit() As String = Nothing, BSplit() As String = Nothing
        Dim Ptr2 As Integer = 0
        Dim FoundSigma As Integer
        Dim Temp1 As String = AStr
        If InStr(AStr, StringTable.GetString(985504)) <= 0 Then Return Temp1
        ReDim ASplit(0)
        If DelimitedTextParser.SplitText(AStr, StringTable.GetString(985504), ASplit) <> 2 Then Return Temp1
        ReDim BSplit(0)
        If DelimitedTextParser.SplitText(AStr, StringTable.GetString(985486), BSplit) <> 2 Then Return Temp1
        Ptr2 = Ch
        If Ptr2 = 0 Then
            FoundSigma = 0
        Else
            FoundSigma = 1
        End If
        If FoundSigma = 0 Then
            Temp1 = ASplit(1) & StringTable.GetString(985547) & ASplit(2) & BSplit(1)
        Else
            Temp1 = ASplit(1)
        End If
        Return Temp1
    End Function

    Private Sub ComputePower(ByRef E As SampleSizeCalc.OneWayDetailType)
        Dim Nj() As Double, Var() As Double, MuJ() As Double, EJ() As Double, Prop() As Double, Wt() As Double
        Dim Tempp As Double
        Dim AveE As Double, AveMu As Double, SumW As Double, SumWMu As Double, SumWE As Double
        Dim DfSum As Double, SsMu As Double, SsE As Double, Term As Double
        Dim Df1 As Double, Df2 As Double, Lambda As Double, FCrit As Double, Power As Double
        Dim II As Integer

        ReDim Nj(E.G)
        ReDim Var(E.G)
        ReDim MuJ(E.G)
        ReDim EJ(E.G)
        ReDim Prop(E.G)
        ReDim Wt(E.G)
        Tempp = E.Ni(0)
        ' A non-positive Ni(0) is rejected first because it divides every proportion.
        If Tempp <= 0.0 Then
            E.ActualPower = 0.0
            Return
        End If

        AveE = 0.0
        AveMu = 0.0
        SumW = 0.0
        SumWMu = 0.0
        SumWE = 0.0
        If ThresholdScan.FindBelowThreshold(E.G, E.Ni) = 0 Then
            E.ActualPower = 0.0
            Return
        End If
        ' Sigma collects the proportion-weighted mean of the squared Si, which is a variance. An
        ' Si of 0 makes that group's weight infinite.
        E.Sigma = 0.0
        For II = 1 To E.G
            Nj(II) = E.Ni(II)
            Prop(II) = Nj(II) / Tempp
            Var(II) = E.Si(II) * E.Si(II)
            Wt(II) = Prop(II) / Var(II)
            EJ(II) = E.Ei(II)
            MuJ(II) = E.Mu(II)
            E.Sigma += Var(II) * Prop(II)
            SumW += Wt(II)
            SumWMu += Wt(II) * MuJ(II)
            SumWE += Wt(II) * EJ(II)
        Next II
        ' With Ni = {20, 10, 10}, Si(1..2) = 1 and 2, and Mu(1..2) = 0 and 3, the weights are Wt =
        ' 0.5 and 0.125, SumW = 0.625, AveMu = 0.6 and Sigma = 2.5.
        If SumW > 0.0 Then
            AveMu = SumWMu / SumW
            AveE = SumWE / SumW
        End If

        DfSum = 0.0
        SsMu = 0.0
        SsE = 0.0
        For II = 1 To E.G
            ' A group count of 1 makes Term infinite. In the example, Term sums to about 0.0756
            ' and SsMu to 0.9, so F1 ≈ 0.949.
            Term = (1.0 - Wt(II) / SumW) ^ 2.0 / (Nj(II) - 1.0)
            DfSum += Term
            SsMu += Wt(II) * (MuJ(II) - AveMu) ^ 2.0
            SsE += Wt(II) * (EJ(II) - AveE) ^ 2.0
        Next II
        E.F0 = Sqrt(Abs(SsE))
        E.F1 = Sqrt(Abs(SsMu))

        Df2 = 0.0
        ' Df2 = (G² - 1) / (3·DfSum), which is about 13.2 in the example; it stays 0 when DfSum is
        ' 0.
        If 3.0 * DfSum <> 0.0 Then
            Df2 = (E.G * E.G - 1.0) / (3.0 * DfSum)
        End If
        Df1 = E.G - 1
        ' Lambda is reused: first the null from SsE gives a lower-tail critical value at Alpha,
        ' then the alternative from SsMu (18 in the example) gives the power CDF.
        Lambda = Tempp * SsE
        FCrit = CDbl(ApproximationMath.NoncentralFQuantile(E.Alpha, Df1, Df2, Lambda))
        Lambda = Tempp * SsMu
        Power = ApproximationMath.NoncentralFCdf(FCrit, Df1, Df2, Lambda)
        E.ActualPower = Power
    End Sub

    Private Enum TrendPolarity As Integer
        Positive = 0
        Negative = 1
    End Enum

    Private Enum WeightKind As Integer
        Exact = 0
        Midpoint = 1
        Lower = 2
        Ceiling = 3
    End Enum

    Private Enum SpanKind As Integer
        Exact = 0
        Lower = 1
        Upper = 2
    End Enum

    Private Enum ScaleKind As Integer
        Exact = 0
        Lower = 1
        Kurtosis = 2
        Ceiling = 3
    End Enum

End Module
