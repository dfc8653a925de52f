''' <summary>
''' Computes power and interval-scaling figures. CalcOneWayPower reads group sizes, standard
''' deviations and means from a one-way detail record, forms inverse-variance weights and Welch-type
''' sums, and takes power as one minus a noncentral F CDF at its critical quantile, writing the
''' results back into the record. ThresholdScan gates that path by rejecting any group smaller than
''' 2. SeriesSolver bisects for a multiplier at which a probability, integrated over a
''' Simpson-weighted grid of chi-square values, reaches a target, then rescales it by the same
''' gamma-ratio factor as BoundsSolver. ParseLabel reshapes a delimited label.
''' </summary>
Module PowerFitting

    Private Enum PolarityKind
        Positive
        Negative
    End Enum

    Private Enum CurveStage
        Initial
        Middle
        Late
        Converged
    End Enum

    Private Enum ScanStage
        Initial
        Late
        Converged
    End Enum

    Private Enum ErrorStage
        Initial
        Late
        Key
        Converged
    End Enum

    Private Sub CalcOneWayPower(ByRef Dto As SampleSizeCalc.OneWayDetailType)
        Dim U(Dto.G) As Double
        Dim Wt(Dto.G) As Double  ' Weight, Group Size
        Dim Si(Dto.G) As Double
        Dim Sis(Dto.G) As Double  ' S Squared
        Dim Mu_Rn(Dto.G) As Double
        Dim St(Dto.G) As Double
        Dim Ut(Dto.G) As Double
        Dim Wti(Dto.G) As Double
        Dim NTotal As Double
        Dim Swi As Double
        Dim Sum0 As Double
        Dim Sum1 As Double
        Dim Temp0 As Double
        Dim Temp1 As Double

        Dim Sumd As Double
        Dim Sumd2 As Double
        Dim Sdf As Double

        Dim Noncentrality As Double
        Dim df As Double
        Dim Alpha2 As Double
        Dim aa As Double
        Dim bb As Double
        Dim x As Double
        Dim IJ As Double
        Dim I As Integer
        Dim J As Integer

        ' Ni(0) is used as the total and Ni(1..G) as group sizes, so index 0 of the local arrays
        ' is never read.
        NTotal = Dto.Ni(0)
        If NTotal <= 0 Then
            Dto.ActualPower = 0
            Exit Sub
        End If

        Swi = 0
        Sum1 = 0
        Sum0 = 0
        Temp1 = 0
        ' Any group under 2 gives power 0, which also keeps the Wt(J) − 1 divisor below from being
        ' zero.
        If ThresholdScan.FindBelowThreshold(Dto.G, Dto.Ni) = 0 Then
            Dto.ActualPower = 0
            Exit Sub
        End If

        Dto.Sigma = 0
        ' Ut is each group's share of the total, Sigma becomes the share-weighted variance and Wti
        ' = share / variance. Example: sizes 10 and 30 of 40 with SDs 1 and 2 give Ut 0.25 and
        ' 0.75, Sigma 3.25, Wti 0.25 and 0.1875.
        For I = 1 To Dto.G
            Wt(I) = Dto.Ni(I)
            Ut(I) = Wt(I) / NTotal
            Si(I) = Dto.Si(I)
            Sis(I) = Dto.Si(I) * Dto.Si(I)
            Dto.Sigma = Dto.Sigma + Sis(I) * Ut(I)
            Wti(I) = Ut(I) / Sis(I)
            Mu_Rn(I) = Dto.Mu(I)
            St(I) = 0
            Sum1 = Sum1 + Wti(I)
            Sum0 = Sum0 + Wti(I) * Mu_Rn(I)
            Temp1 = Temp1 + Wti(I) * St(I)
        Next I
        ' Swi is the weighted mean of group means; with means 5 and 7 in the example it is 2.5625
        ' / 0.4375 ≈ 5.857. If every weight is 0 it stays 0.
        If Sum1 > 0.0 Then
            Swi = Sum0 / Sum1
            Temp0 = Temp1 / Sum1
        End If

        Sumd = 0
        Sumd2 = 0
        Sdf = 0
        For J = 1 To Dto.G
            ' Welch-type term (1 − w_j/Σw)²/(n_j − 1) goes into Sumd, while Sumd2 gathers each
            ' mean's weighted squared distance from Swi.
            IJ = ((1 - Wti(J) / Sum1) ^ 2) / (Wt(J) - 1)

            Sumd += IJ
            Sumd2 += Wti(J) * ((Mu_Rn(J) - Swi) ^ 2)
        Next J

        Dto.F0 = Math.Sqrt(Math.Abs(Sdf))
        Dto.F1 = Math.Sqrt(Math.Abs(Sumd2))
        Noncentrality = 0
        ' A zero Sumd leaves Noncentrality at 0 instead of dividing by zero.
        If (ConstantTable2.ConstantKeyValue(51) * Sumd) <> 0 Then
            Noncentrality = (Dto.G * Dto.G - 1) / (ConstantTable2.ConstantKeyValue(51) * Sumd)
        End If

        df = Dto.G - 1
        Alpha2 = 1 - Dto.Alpha
        aa = NTotal * Sdf
        ' bb is the 1 − Alpha quantile; the CDF call below uses the same df and Noncentrality but
        ' swaps the fourth argument from NTotal·Sdf to NTotal·Sumd2.
        bb = CDbl(ApproximationMath.NoncentralFQuantile(Alpha2, df, Noncentrality, aa))
        aa = NTotal * Sumd2
        x = 1 - ApproximationMath.NoncentralFCdf(bb, df, Noncentrality, aa)

        Dto.ActualPower = x
    End Sub

    ''' <summary>
    ''' Returns B unchanged unless it contains the first delimiter and splits into exactly two
    ''' fields on each of two delimiters. Then A = 0 joins both first-split fields with a third text
    ''' and appends field 1 of the second split, and any other A keeps only field 1 of the first
    ''' split.
    ''' </summary>
    Private Function ParseLabel(A As Integer, B As String) As String
        Dim Ignore() As String
        Dim Test() As String
        Dim Test1 As Integer
        ParseLabel = B
        If InStr(B, StringTable.GetText(1023242)) <= 0 Then
            Exit Function
        End If
        ReDim Ignore(0)
        If DelimitedTextParser.SplitFields(B, StringTable.GetText(1023242), Ignore) <> 2 Then
            Exit Function
        End If
        ReDim Test(0)
        If DelimitedTextParser.SplitFields(B, StringTable.GetText(1023811), Test) <> 2 Then
            Exit Function
        End If
        Test1 = A
        If Test1 = 0 Then
            ParseLabel = Ignore(1) & StringTable.GetText(1022697) & Ignore(2) & Test(1)
        Else
            ParseLabel = Ignore(1)
        End If
    End Function

End Module

Module ThresholdScan

    ''' <summary>
    ''' Returns 1 when Sizes(1..Count) are all at least 2, and 0 at the first smaller one. Count ≤ 0
    ''' gives 1, and index 0 is never read.
    ''' </summary>
    Public Function FindBelowThreshold(Count As Integer, Sizes As Double()) As Integer
        Dim Result As Integer = 1
        Dim I As Integer
        For I = 1 To Count
            If Sizes(I) < 2 Then
                Result = 0
                Exit For
            End If
        Next
        Return Result
    End Function

End Module

Module SeriesSolver

    Private Enum SolverPhase
        Test
        Rise
        Fall
        Neutral
        PowerCheck
        StandardDeviation
        Settle
    End Enum

    Private Sub ReadColumn(ByRef Test0 As Integer, ByRef Test1 As Integer, ByRef Test2 As Integer, ByRef Test3 As Double, ByRef Test4 As Double, ByRef Test5 As Double, ByRef Test6 As Double, ByRef Test7 As Double, ByRef Test8 As Double, ByRef Test9 As Double, ByRef O As Double(,))
        Test0 = 0
        Test1 = 0
        Test5 = O(1, Test2)
        Test6 = O(2, Test2)
        Test7 = O(ConstantTable2.ConstantHashValue(12), Test2)
        Test8 = O(4, Test2)
        Test9 = O(5, Test2)
        If Test7 < 1 Then
            Test7 = 1
        End If
        Test3 = ConstantTable2.ConstantKeyValue(9)
        Test4 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' drp_Pw gets the bisection root for Ni, target drp_dft and coverage drp_ncp. drp_Df is that
    ''' root times drp_Pr divided by TT, the same gamma-ratio factor as in
    ''' BoundsSolver.CalcBoundWidth.
    ''' </summary>
    Private Sub SolveScaled(ByRef drp_Ni As Double, ByRef drp_dft As Double, ByRef drp_ncp As Double, ByRef drp_Pr As Double, ByRef drp_Df As Double, ByRef drp_Pw As Double)
        Dim Nm1 As Double
        Dim TT As Double
        Dim Temp As Double
        Dim Lg As Double

        Nm1 = drp_Ni - 1
        drp_Pw = SolveBisection(drp_Ni, drp_dft, drp_ncp)
        Temp = Nm1 / 2
        Lg = NumericHelpers.LogGamma(Temp)
        Temp = drp_Ni / 2
        TT = Lg - NumericHelpers.LogGamma(Temp) + System.Math.Log(Nm1 / 2) / 2
        TT = System.Math.Exp(TT)
        drp_Df = drp_Pr / TT * drp_Pw
    End Sub

    ''' <summary>
    ''' Fills u(1..N+1) with the pattern 1, c, 2, c, …, c, 1, where c is a table value. For N = 4,
    ''' Nd = 1 gives u = 1, c, 2, c, 1. The ReDim Preserve grows u when the index reaches Np before
    ''' the final 1, so that last write stays in range.
    ''' </summary>
    Private Sub BuildWeights(ByRef N As Integer, ByRef u As Double())
        Dim Nd As Integer
        Dim Np As Integer
        Dim I As Integer
        Dim i2 As Integer

        Nd = CInt(N / 2 - 1)
        Np = N + 1
        ReDim u(Np)

        I = 1
        u(I) = 1
        For i2 = 1 To Nd
            I = I + 1
            u(I) = ConstantTable2.ConstantKeyValue(50)
            I = I + 1
            u(I) = 2
        Next i2
        I = I + 1
        u(I) = ConstantTable2.ConstantKeyValue(50)
        If I >= Np Then
            ReDim Preserve u(Np + 1)
        End If
        I = I + 1
        u(I) = 1
    End Sub

    Private Function SolveBisection(a As Double, b As Double, c As Double) As Double
        Dim K As Integer
        Dim N As Integer
        Dim Re() As Double
        Dim Ri() As Double
        Dim Nc0() As Double
        Dim Zs() As Double
        Dim Deriv As Double
        Dim X As Double
        Dim Z As Double
        Dim Nm1 As Double
        Dim Lo As Double
        Dim Temp As Double
        Dim Lam As Double
        Dim Ind As Double
        Dim Term As Double
        Dim Sum As Double
        Dim C1 As Double
        Dim TT As Double
        Dim F1 As Double
        Dim F2 As Double
        Dim FMax As Double
        Dim j As Integer
        Dim Jd As Double

        ' K intervals from a hash-table count span Lo up to the chi-square quantile at 1 − Lo with
        ' n−1 df, and Deriv is the step width. Z comes from (c + 1)/2, making c a two-sided
        ' coverage.
        K = ConstantTable2.ConstantHashValue(541)
        ReDim Re(0)
        Temp = (c + 1) / 2
        Z = ApproximationMath.StandardNormalQuantile(Temp)
        Nm1 = a - 1
        Lo = ConstantTable2.ConstantKeyValue(206)
        Temp = 1 - Lo
        Deriv = (ApproximationMath.ChiSquareInverseCdf(Temp, Nm1) - Lo) / K
        N = K + 1
        ReDim Nc0(N)
        ReDim Ri(N)
        ' Ri holds the scaled Simpson weight times the gamma-type density at each node, so Sum
        ' below approximates an integral over the grid.
        X = Deriv / ConstantTable2.ConstantKeyValue(51)
        Call BuildWeights(K, Re)
        For j = 1 To N
            Nc0(j) = Lo + Deriv * (j - 1)
            Ri(j) = Re(j) * X * ApproximationMath.GammaDensity(Nc0(j), Nm1)
        Next

        F1 = 0
        FMax = ConstantTable2.ConstantKeyValue(10)
        F2 = FMax
        C1 = 1
        ' Bisection on TT over [0, FMax]. It stops once Sum − b is within a table tolerance and
        ' not negative, or when the lower end reaches FMax.
        Do While (Math.Abs(C1) > ConstantTable2.ConstantKeyValue(29) Or C1 < 0) And F1 < FMax
            TT = (F1 + F2) / 2
            Lam = Nm1 * (Z / TT) ^ 2
            ReDim Zs(N)
            For j = 1 To N
                Zs(j) = Math.Sqrt(a) * (-Z + TT * Math.Sqrt(Nc0(j) / Nm1))
            Next
            Sum = 0
            For Jd = 1 To N
                ' Nodes below Lam = (n−1)(Z/TT)² drop out. CDbl(True) is −1 in VB, hence the Abs.
                Ind = CDbl(Nc0(CInt(Jd)) > Lam)
                Ind = Math.Abs(Ind)
                Term = Ri(CInt(Jd)) * (2 * ApproximationMath.StandardNormalCdf(Zs(CInt(Jd))) - 1) * Ind
                Sum += Term
            Next
            ' Sum grows with TT because the Zs rise and Lam falls, so a Sum above b moves the
            ' upper end down.
            If Sum > b Then
                F2 = TT
            Else
                F1 = TT
            End If
            C1 = Sum - b
        Loop
        ' Returns the last midpoint, not either bracket end.
        SolveBisection = TT
    End Function

End Module
