''' <summary>
''' Computes group sizes and a normal-approximation power for the shift PT1 - PC - D0.
''' LoadTrialValues reads column i of the AC matrix into a CRMeanType record, turns H0 and H1 into
''' PT0, PT1, D0 and D1, settles sizes by the allocation rule and writes derived values back into
''' AC. CalcSigmaAndPower then reads those CRM fields to form SigmaXbar, PowerTrial and BetaTrial.
''' EstimateStartN and ComputeN1AndTotal are small helpers for a starting size and for N1 and N.
''' </summary>
Module SampleSizeMath3
    Private Function EstimateStartN(ByRef Value As Double, ByRef NStart As Double, ByRef NOther As Double, ByRef Size As Double) As Double
        Dim Result As Double
        ' Branches are tested top down, so the first threshold Size exceeds picks the multiplier
        ' added to NStart; if none is exceeded the result is (NStart + NOther) over
        ' ConstantKeyValue(8). Fix truncates toward zero, so 37.9 becomes 37.
        If (Size > ConstantTable2.ConstantKeyValue(42)) Then
            Result = Fix(NStart + Size * ConstantTable2.ConstantKeyValue(43))
        ElseIf (Size > ConstantTable2.ConstantKeyValue(44)) Then
            Result = Fix(NStart + Size * ConstantTable2.ConstantKeyValue(45))
        ElseIf (Size > ConstantTable2.ConstantKeyValue(46)) Then
            Result = Fix(NStart + Size * ConstantTable2.ConstantKeyValue(47))
        Else
            Result = Fix((NStart + NOther) / ConstantTable2.ConstantKeyValue(8))
        End If
        Return Result
    End Function

    Private Sub ComputeN1AndTotal(ByRef K1 As Double, ByRef M1 As Double, ByRef N1 As Double, ByRef N2 As Double, ByRef N As Double)
        ' Rounding up keeps N1 a whole count no smaller than K1 * M1, e.g. K1 = 4 and M1 = 2.6
        ' give 10.4, stored as 11; N2 is taken as given.
        N1 = Math.Ceiling(K1 * M1)
        N = N1 + N2
    End Sub

    Private Sub CalcSigmaAndPower(ByRef CRM As PowerTypes.CRMeanType)
        'Purpose: This routine calculates Sigma Xbar, the power trial and the beta trial.
        'Records: N1, N2, N
        'Note:     CRM.N2, CRM.N1 and CRM.PT1 are used in the calculation  Be sure to initialize these before calling.

        Dim VT1, VC As Double
        Dim ClusTorC As Integer
        Dim Dum1, Dum2, Dum3 As Double
        Dim AltDum As Double
        ' These locals hold N1 and N2 for the standard error below; they are refreshed after any
        ' recompute just after.
        Dim N1 As Double = CRM.N1
        Dim N2 As Double = CRM.N2
        Dim NTot As Double

        ' Sizes are rebuilt here only when InSolveFor equals ConstantHashValue(1); for InSolveFor
        ' 0 the sizes already in CRM are used as they are.
        Select Case CRM.InSolveFor
            Case 0
            Case ConstantTable2.ConstantHashValue(1)
                Select Case CRM.Allocation
                    Case 0
                        CRM.N1 = Math.Ceiling(CRM.K1 * CRM.M1)
                        CRM.N2 = CRM.N1
                        CRM.N = CRM.N1 + CRM.N2
                    Case 1
                        CRM.N1 = Math.Ceiling(CRM.K1 * CRM.M1)
                        CRM.N = CRM.N1 + CRM.N2
                    Case 2
                        CRM.N1 = Math.Ceiling(CRM.K1 * CRM.M1)
                        CRM.N = CRM.N1 + CRM.N2
                    Case 3
                        CRM.N1 = Math.Ceiling(CRM.K1 * CRM.M1)
                        ' N2 follows from N1 and ratio R, e.g. K1 = 5, M1 = 4, R = 3 give N1 = 20,
                        ' N2 = Ceiling(6.67) = 7 and N = 27; R of zero gives an infinite Double
                        ' rather than an exception.
                        CRM.N2 = Math.Ceiling(CRM.K1 * CRM.M1 / CRM.R)
                        CRM.N = CRM.N1 + CRM.N2
                End Select
        End Select
        N1 = CRM.N1
        N2 = CRM.N2
        ' NTot is ConstantKeyValue(0) plus Rho times (M1 minus ConstantKeyValue(0)); dividing one
        ' arm's size by it means a larger Rho or M1 shrinks that arm's effective size and widens
        ' SigmaXbar.
        NTot = (CRM.M1 - ConstantTable2.ConstantKeyValue(0)) * CRM.Rho + ConstantTable2.ConstantKeyValue(0)

        ClusTorC = CRM.ClusTorC
        VT1 = (CRM.PT1 * (ConstantTable2.ConstantKeyValue(0) - CRM.PT1))
        VC = (CRM.PC * (ConstantTable2.ConstantKeyValue(0) - CRM.PC))

        ' ClusTorC picks which arm's size is divided by NTot; any other value leaves SigmaXbar as
        ' it was.
        If (ClusTorC = 0) Then
            CRM.SigmaXbar = Math.Sqrt(VT1 / (N1 / NTot) + VC / N2)
        ElseIf (ClusTorC = ConstantTable2.ConstantHashValue(1)) Then
            CRM.SigmaXbar = Math.Sqrt(VT1 / N1 + VC / (N2 / NTot))
        End If

        ' The branches use opposite tails: the first subtracts the Alpha quantile times SigmaXbar
        ' and reads Phi as power, the second adds the quantile of ConstantKeyValue(0) - Alpha and
        ' reads Phi as beta; any other AltHypo leaves both trial values unchanged.
        Select Case CRM.AltHypo
            Case ConstantTable2.ConstantHashValue(1)
                AltDum = CRM.PT1 - CRM.PC - CRM.D0
                Dum1 = Math.Abs(ApproximationMath.StandardNormalQuantile(CRM.Alpha))
                'Get Power
                Dum2 = ((AltDum) - (Dum1 * CRM.SigmaXbar)) / CRM.SigmaXbar
                CRM.PowerTrial = ApproximationMath.StandardNormalCdf(Dum2)
                CRM.BetaTrial = ConstantTable2.ConstantKeyValue(0) - CRM.PowerTrial
            Case ConstantTable2.ConstantHashValue(2)
                AltDum = (CRM.PT1 - CRM.PC - CRM.D0)
                'Get |B-zA|
                Dum2 = ConstantTable2.ConstantKeyValue(0) - CRM.Alpha
                Dum3 = Math.Abs(ApproximationMath.StandardNormalQuantile(Dum2))
                Dum2 = ((AltDum) + (Dum3 * CRM.SigmaXbar)) / CRM.SigmaXbar
                CRM.BetaTrial = ApproximationMath.StandardNormalCdf(Dum2)
                CRM.PowerTrial = ConstantTable2.ConstantKeyValue(0) - CRM.BetaTrial
        End Select
    End Sub

    Private Sub LoadTrialValues(ByRef BS_Level As Integer, ByRef BestStdP As Integer, ByRef i As Integer, ByRef SigmaX As Double,
    ByRef N1 As Double, ByRef CRM As PowerTypes.CRMeanType, ByRef AC As Double(,), ByRef CRM2 As PowerTypes.CRM2Type)
        ' This routine sets the PC, PT0 and PT1 values and the group sizes
        'Records: Pc, PT, N1, N2, N

        BS_Level = ConstantTable2.ConstantHashValue(0)
        BestStdP = ConstantTable2.ConstantHashValue(0)
        CRM.HType = CRM2.HType
        CRM.ClusTorC = CRM2.ClusTorC
        CRM.Alpha = AC(ConstantTable2.ConstantHashValue(2), i)
        CRM.Power = AC(ConstantTable2.ConstantHashValue(1), i)
        CRM.H0 = AC(ConstantTable2.ConstantHashValue(6), i)
        CRM.H1 = AC(ConstantTable2.ConstantHashValue(24), i)

        CRM.PC = AC(ConstantTable2.ConstantHashValue(25), i)

        ' HType 0 takes H0 and H1 as the PT values themselves; the other case takes them as
        ' offsets added to PC, so PC 0.3 with H1 0.1 gives PT1 0.4 and D1 0.1. Any other HType
        ' keeps the earlier PT and difference values.
        Select Case CRM2.HType
            Case 0
                CRM.PT0 = CRM.H0
                CRM.PT1 = CRM.H1
                CRM.Delta = CRM.PT1 - CRM.PC
                CRM.D0 = CRM.PT0 - CRM.PC
                CRM.D1 = CRM.PT1 - CRM.PC
            Case ConstantTable2.ConstantHashValue(1)
                CRM.PT0 = CRM.PC + CRM.H0
                CRM.PT1 = CRM.PC + CRM.H1
                CRM.Delta = CRM.H1
                CRM.D0 = CRM.H0
                CRM.D1 = CRM.H1
        End Select
        ' Each If yields 0 when its bound check holds, and that flag is compared with
        ' ConstantHashValue(0); on a match PT1 becomes ConstantKeyValue(9), while Delta and D1
        ' above keep the earlier PT1.
        If (If(CRM.PT1 <= ConstantTable2.ConstantKeyValue(5), 0, 1) = ConstantTable2.ConstantHashValue(0)) Or (If(CRM.PT1 >= ConstantTable2.ConstantKeyValue(0), 0, 1) = ConstantTable2.ConstantHashValue(0)) Then
            CRM.PT1 = ConstantTable2.ConstantKeyValue(9)
        End If
        AC(ConstantTable2.ConstantHashValue(3), i) = CRM.PT0
        AC(ConstantTable2.ConstantHashValue(31), i) = CRM.PT1
        AC(ConstantTable2.ConstantHashValue(18), i) = CRM.D1
        AC(ConstantTable2.ConstantHashValue(48), i) = CRM.D0
        CRM.Rho = AC(ConstantTable2.ConstantHashValue(4), i)
        CRM.M1 = AC(ConstantTable2.ConstantHashValue(8), i)

        CRM.AltHypo = CRM2.AltHypo
        CRM.InSolveFor = CRM2.InSolveFor
        CRM.Allocation = CRM2.Allocation
        ' For InSolveFor 0 the sizes are settled here and written back to AC; the allocation
        ' decides which of K1, N2 and R are inputs and which are derived.
        Select Case CRM.InSolveFor
            Case 0
                Select Case CRM.Allocation
                    Case 0
                        CRM.K1 = AC(ConstantTable2.ConstantHashValue(15), i)
                        CRM.N1 = Math.Ceiling((CRM.K1 * CRM.M1))
                        CRM.N2 = CRM.N1
                        CRM.N = (CRM.N1 + CRM.N2)
                        AC(ConstantTable2.ConstantHashValue(7), i) = CRM.N2
                        AC(ConstantTable2.ConstantHashValue(67), i) = CRM.N1
                        AC(ConstantTable2.ConstantHashValue(26), i) = CRM.N
                    Case 1
                        CRM.K1 = AC(ConstantTable2.ConstantHashValue(15), i)
                        CRM.N2 = AC(ConstantTable2.ConstantHashValue(7), i)
                        CRM.N1 = Math.Ceiling((CRM.K1 * CRM.M1))
                        CRM.N = (CRM.N1 + CRM.N2)
                        AC(ConstantTable2.ConstantHashValue(67), i) = CRM.N1
                        AC(ConstantTable2.ConstantHashValue(7), i) = CRM.N2
                        AC(ConstantTable2.ConstantHashValue(26), i) = CRM.N
                    Case 2
                        CRM.N2 = AC(ConstantTable2.ConstantHashValue(7), i)
                        CRM.R = AC(ConstantTable2.ConstantHashValue(12), i)
                        ' E.g. R = 2, N2 = 30, M1 = 4 give K1 = 15, N1 = 60 and N = 90; rounding
                        ' K1 up first can push N1 above R * N2.
                        CRM.K1 = Math.Ceiling((CRM.R * CRM.N2 / CRM.M1))
                        CRM.N1 = Math.Ceiling((CRM.K1 * CRM.M1))
                        CRM.N = (CRM.N1 + CRM.N2)
                        AC(ConstantTable2.ConstantHashValue(67), i) = CRM.N1
                        AC(ConstantTable2.ConstantHashValue(15), i) = CRM.K1
                        AC(ConstantTable2.ConstantHashValue(26), i) = CRM.N
                    Case 3
                        CRM.K1 = AC(ConstantTable2.ConstantHashValue(15), i)
                        CRM.R = AC(ConstantTable2.ConstantHashValue(12), i)
                        CRM.N1 = Math.Ceiling((CRM.K1 * CRM.M1))
                        CRM.N2 = Math.Ceiling((CRM.K1 * CRM.M1 / CRM.R))
                        CRM.N = (CRM.N1 + CRM.N2)
                        AC(ConstantTable2.ConstantHashValue(67), i) = CRM.N1
                        AC(ConstantTable2.ConstantHashValue(7), i) = CRM.N2
                        AC(ConstantTable2.ConstantHashValue(26), i) = CRM.N
                End Select
            ' Only the input each allocation fixes is loaded here; CalcSigmaAndPower later
            ' rebuilds N1, N2 and N from it and the other CRM fields.
            Case ConstantTable2.ConstantHashValue(1)
                Select Case CRM.Allocation
                    Case 1
                        CRM.N2 = AC(ConstantTable2.ConstantHashValue(7), i)
                    Case 2
                        CRM.K1 = AC(ConstantTable2.ConstantHashValue(15), i)
                    Case 3
                        CRM.R = AC(ConstantTable2.ConstantHashValue(12), i)
                    Case 0
                End Select
        End Select

        ' These reset CRM2's trial results and the ByRef outputs SigmaX and N1, which is a
        ' separate variable from CRM.N1.
        CRM2.Active = ConstantTable2.ConstantHashValue(1)
        CRM2.ActAlpha = ConstantTable2.ConstantKeyValue(5)
        CRM2.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        SigmaX = ConstantTable2.ConstantKeyValue(9)
        N1 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    Private Enum MeanMatrixColumn As Integer
        Alpha = 0
        Power = 1
        Delta = 2
        Threshold = 3
        Rho = 4
        Sigma = 5
        M1 = 6
        H0 = 7
        H1 = 8
        PC = 9
        Ratio = 10
        Shape = 11
        Range = 12
        D0 = 13
        D1 = 14
        N1 = 15
        N = 16
    End Enum
End Module
