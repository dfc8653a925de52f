''' <summary>
''' Copies one column of a two-dimensional table into scalar outputs, and turns a sample size, a
''' coverage, a normal probability and a scale into an interval width. CalcBoundWidth takes the gap
''' between upper and lower noncentral t quantiles with n−1 degrees of freedom, scales it by drp_Pr
''' and divides by a gamma-ratio factor times sqrt(n).
''' </summary>
Module BoundsSolver

    Private Enum BoundPhase
        Test
        Expand
        Contract
        Neutral
        PowerCheck
        Deviation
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
        ' Test2 picks the column, and Test7 is kept at 1 or more.
        If Test7 < 1 Then
            Test7 = 1
        End If
        Test3 = ConstantTable2.ConstantKeyValue(9)
        Test4 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub CalcBoundWidth(ByRef drp_Ni As Double, ByRef drp_dT As Double, ByRef drp_Fw As Double, ByRef drp_Pr As Double, ByRef drp_Pw As Double)
        Dim D As Double
        Dim R As Double
        Dim Nc As Double
        Dim TT As Double
        Dim A As Double
        Dim Lg As Double
        Dim Z As Double
        Dim Upper As Double
        Dim Lower As Double

        D = drp_Ni - 1
        ' Tail probability on each side, so drp_dT = 0.95 gives R = 0.025.
        R = (1 - drp_dT) / 2

        ' Runs only when R is under a table threshold and Ni > 2, otherwise a fixed table width is
        ' used.
        If R < ConstantTable2.ConstantKeyValue(11) And D > 1 Then
            A = D / 2
            Lg = NumericHelpers.LogGamma(A)
            A = drp_Ni / 2
            ' TT = Γ((n−1)/2)·sqrt((n−1)/2)/Γ(n/2), built in logs so large n cannot overflow.
            TT = Lg - NumericHelpers.LogGamma(A) + System.Math.Log(D / 2) / 2
            TT = System.Math.Exp(TT)
            Z = ApproximationMath.StandardNormalQuantile(drp_Fw)
            Nc = Math.Sqrt(drp_Ni) * Z
            A = 1 - R
            Upper = ApproximationMath.NoncentralTQuantile(A, D, Nc)
            Lower = ApproximationMath.NoncentralTQuantile(R, D, Nc)
            drp_Pw = (Upper - Lower) * drp_Pr / (TT * Math.Sqrt(drp_Ni))
        Else
            drp_Pw = ConstantTable2.ConstantKeyValue(207)
        End If
    End Sub

End Module
