' Computes one-way F-test power where the critical value comes from a noncentral F built from Ei,
' using a OneWayDetailType record passed by reference, and also holds a delimiter-based label
' builder. ComputePower forms count weights, turns the weighted spreads of Mu and Ei into SigmaM
' and SigmaE, divides both by Sigma into F1 and F0, and writes ActualPower back.
Imports System.Math

Friend Module OneWayStatsPartD

    ''' <summary>
    ''' AStr is returned unchanged unless both splits give exactly two 1-based pieces. A Ch of 0
    ''' joins the pieces around a separator; any other Ch keeps the first piece.
    ''' </summary>
    Private Function BuildGroupLabel(ByVal Ch As Integer, ByVal AStr As String) As String
        Dim ASplit() As String = Nothing, BSplit() As String = Nothing
        Dim Ptr2 As Integer = 0
        Dim FoundSigma As Integer
        Dim Temp1 As String = AStr
        If InStr(AStr, StringTable.GetString(1018693)) <= 0 Then Return Temp1
        ReDim ASplit(0)
        If DelimitedTextParser.SplitText(AStr, StringTable.GetString(1018693), ASplit) <> 2 Then Return Temp1
        ReDim BSplit(0)
        If DelimitedTextParser.SplitText(AStr, StringTable.GetString(1018812), BSplit) <> 2 Then Return Temp1
        Ptr2 = Ch
        If Ptr2 = 0 Then
            FoundSigma = 0
        Else
            FoundSigma = 1
        End If
        If FoundSigma = 0 Then
            Temp1 = ASplit(1) & StringTable.GetString(1018802) & ASplit(2) & BSplit(1)
        Else
            Temp1 = ASplit(1)
        End If
        Return Temp1
    End Function

    Private Sub ComputePower(ByRef E As SampleSizeCalc.OneWayDetailType)
        Dim W() As Double, Ni() As Double, Dev() As Double
        Dim Tempp As Double, F1Sq As Double, N1 As Double, N2 As Double
        Dim Lambda0 As Double, Lambda1 As Double, FCrit As Double, Power As Double
        Dim Prob As Double
        Dim LastGroup As Integer, MuType As Integer, II As Integer
        Dim DevE As Double
        Dim AveMu As Double
        Dim AveE As Double = 0.0

        AveMu = 0.0
        ReDim W(E.G)
        ReDim Ni(E.G)
        LastGroup = E.G
        For II = 0 To LastGroup
            Ni(II) = E.Ni(II)
        Next II
        ' Ni is already copied, but a zero scan result still returns power 0 before any division.
        If ThresholdScan.FindBelowThreshold(E.G, E.Ni) = 0 Then
            E.ActualPower = 0.0
            Return
        End If
        ' With Ni = {40, 10, 30} and Ei(1..2) = 2 and 6, the weights are 0.25 and 0.75 and AveE =
        ' 5, so SigmaE = Sqrt(0.25·9 + 0.75·1) = Sqrt(3) ≈ 1.732.
        For II = 1 To E.G
            If Ni(0) > 0.0 Then
                W(II) = Ni(II) / Ni(0)
            Else
                W(II) = 0.0
            End If
            AveMu += W(II) * E.Mu(II)
            AveE += W(II) * E.Ei(II)
        Next II
        ReDim Dev(E.G)
        Tempp = Ni(0)
        MuType = E.MuInType
        ' For the excluded input type the stored SigmaM is kept; EInType does the same for SigmaE.
        If MuType <> ConstantTable2.ConstantHashValue(12) Then
            E.SigmaM = 0.0
            For II = 1 To E.G
                Dev(II) = E.Mu(II) - AveMu
                E.SigmaM += Dev(II) * Dev(II) * W(II)
            Next II
            If Tempp > 0.0 Then E.SigmaM = Sqrt(Abs(E.SigmaM))
        End If
        If E.EInType <> ConstantTable2.ConstantHashValue(12) Then
            E.SigmaE = 0.0
            For II = 1 To E.G
                DevE = E.Ei(II) - AveE
                E.SigmaE += DevE * DevE * W(II)
            Next II
            If Tempp > 0.0 Then E.SigmaE = Sqrt(Abs(E.SigmaE))
        End If
        ' Both ratios are taken against Sigma, which this method reads but never assigns.
        E.F1 = E.SigmaM / E.Sigma

        E.F0 = E.SigmaE / E.Sigma
        F1Sq = E.F1 * E.F1
        N1 = E.G - 1
        N2 = Ni(0) - E.G
        ' Both noncentralities scale by Ni(0): with Ni(0) = 40 and F0 = 0.5, Lambda0 = 10.
        Lambda0 = Tempp * E.F0 * E.F0
        Lambda1 = Tempp * F1Sq
        ' The test uses the upper tail: the critical value is the 1 - Alpha quantile under
        ' Lambda0, and power is the probability above it under Lambda1.
        Prob = 1.0 - E.Alpha
        FCrit = CDbl(ApproximationMath.NoncentralFQuantile(Prob, N1, N2, Lambda0))
        Power = 1.0 - ApproximationMath.NoncentralFCdf(FCrit, N1, N2, Lambda1)
        E.ActualPower = Power
    End Sub

    Private Enum ShiftPolarity As Integer
        Positive = 0
        Negative = 1
    End Enum

    Private Enum ShiftStatKind As Integer
        Mean = 0
        Kurtosis = 1
        Count = 2
        Sum = 3
    End Enum

    Private Enum ShiftAggregateKind As Integer
        Mean = 0
        Kurtosis = 1
        Count = 2
        Sum = 3
    End Enum

    Private Enum ShiftBoundKind As Integer
        Exact = 0
        Midpoint = 1
        Lower = 2
        Ceiling = 3
    End Enum

    Private Enum ShiftLimitKind As Integer
        Exact = 0
        Lower = 1
        Upper = 2
    End Enum

End Module
