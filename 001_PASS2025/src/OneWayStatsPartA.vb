' Computes one-way F-test power from a OneWayDetailType record passed by reference, and builds a
' label by splitting text on table-supplied delimiters. ComputePower turns the counts into
' weights, derives the weighted spread of Mu as SigmaM and a SigmaE from the SD settings, stores
' their ratio in F1 and writes ActualPower back into the record. BuildGroupLabel shares no state
' with it.
Imports System.Math

Friend Module OneWayStatsPartA

    ''' <summary>
    ''' Returns AStr unchanged unless it contains the first delimiter and both splits give exactly
    ''' two pieces; elements 1 and 2 are read, so the split output is 1-based.
    ''' </summary>
    Private Function BuildGroupLabel(ByVal Ch As Integer, ByVal AStr As String) As String
        Dim ASplit() As String = Nothing, BSplit() As String = Nothing
        Dim Ptr2 As Integer = 0
        Dim FoundSigma As Integer
        Dim Temp1 As String = AStr
        If InStr(AStr, StringTable.GetString(980013)) <= 0 Then Return Temp1
        ReDim ASplit(0)
        If DelimitedTextParser.SplitText(AStr, StringTable.GetString(980013), ASplit) <> 2 Then Return Temp1
        ReDim BSplit(0)
        If DelimitedTextParser.SplitText(AStr, StringTable.GetString(966687), BSplit) <> 2 Then Return Temp1
        Ptr2 = Ch
        If Ptr2 = 0 Then
            FoundSigma = 0
        Else
            FoundSigma = 1
        End If
        ' A Ch of 0 joins both first-split pieces around a separator and appends the first piece
        ' of the second split; any other Ch keeps only the first piece.
        If FoundSigma = 0 Then
            Temp1 = ASplit(1) & StringTable.GetString(995199) & ASplit(2) & BSplit(1)
        Else
            Temp1 = ASplit(1)
        End If
        Return Temp1
    End Function

    Private Sub ComputePower(ByRef E As SampleSizeCalc.OneWayDetailType)
        Dim W() As Double, Ni() As Double, Dev() As Double
        Dim N1 As Double, N2 As Double, Lambda As Double, FCrit As Double, Power As Double
        Dim Prob As Double
        Dim LastGroup As Integer, II As Integer
        Dim Tempp As Double, SdVar As Double
        Dim Ave As Double = 0.0

        ReDim W(E.G)
        ReDim Ni(E.G)
        LastGroup = E.G
        For II = 0 To LastGroup
            Ni(II) = E.Ni(II)
        Next II
        ' A zero result from the scan of the counts returns a power of 0 before any division.
        If ThresholdScan.FindBelowThreshold(E.G, E.Ni) = 0 Then
            E.ActualPower = 0.0
            Return
        End If
        ' Ni(0) divides every weight: Ni = {30, 10, 20} with Mu(1) = 5 and Mu(2) = 8 gives W = 1/3
        ' and 2/3, Ave = 7, and SigmaM = Sqrt(4/3 + 2/3) ≈ 1.414.
        Tempp = Ni(0)
        For II = 1 To E.G
            If Tempp > 0.0 Then
                W(II) = Ni(II) / Tempp
            Else
                W(II) = 0.0
            End If
            Ave += W(II) * E.Mu(II)
        Next II
        ReDim Dev(E.G)
        ' For the excluded input type, SigmaM keeps whatever value the record already holds.
        If E.MuInType <> ConstantTable2.ConstantHashValue(12) Then
            E.SigmaM = 0.0
            For II = 1 To E.G
                Dev(II) = E.Mu(II) - Ave
                E.SigmaM += Dev(II) * Dev(II) * W(II)
            Next II
            If Tempp > 0.0 Then E.SigmaM = Sqrt(Abs(E.SigmaM))
        End If
        ' SDType 0 scales SD squared by 1 - R2 and copies the result into Se; SDType 1 takes Se as
        ' given.
        Select Case E.SDType
            Case 0
                SdVar = E.SD * E.SD * (1.0 - E.R2)
                E.SigmaE = Sqrt(Abs(SdVar))
                E.Se = E.SigmaE
            Case 1
                E.SigmaE = E.Se
        End Select
        E.F1 = E.SigmaM / E.SigmaE

        N1 = E.G - 1
        ' Covariates reduce the error degrees of freedom. Power is the upper tail of the
        ' noncentral F beyond the central 1 - Alpha quantile.
        N2 = Tempp - E.G - E.NumCovars
        Lambda = Tempp * E.F1 * E.F1
        Prob = 1.0 - E.Alpha
        FCrit = ApproximationMath.FDistributionQuantile(Prob, N1, N2)
        Power = 1.0 - ApproximationMath.NoncentralFCdf(FCrit, N1, N2, Lambda)
        E.ActualPower = Power
    End Sub

    Private Enum SignPolarity As Integer
        Positive = 0
        Negative = 1
    End Enum

    Private Enum StatKind As Integer
        Mean = 0
        Kurtosis = 1
        Count = 2
        Sum = 3
    End Enum

    Private Enum BoundKind As Integer
        Exact = 0
        Midpoint = 1
        Lower = 2
        Ceiling = 3
    End Enum

    Private Enum LimitKind As Integer
        Exact = 0
        Lower = 1
        Upper = 2
    End Enum

End Module
