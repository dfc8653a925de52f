''' <summary>
''' Turns tail probabilities into bound values using the normal quantile and CDF from
''' ApproximationMath, with every constant taken from ConstantTable2. ComputeLowerBound derives BSig
''' from TH. ComputeUpperBound derives TH from Lam, getting its quantile through ComputeHypoPValue.
''' Both branch on the AltHypo field of the PassLogRegType argument. ComputeLogRegOutputs only
''' unpacks column N of Parms into its ByRef outputs.
''' </summary>
Module PassLogRegBounds
    Public Sub ComputeLowerBound(ByRef H As Double, ByRef RN0 As Double, ByRef z As Double, ByRef SHRPE As Double, ByRef Psig As Double, ByRef BSig As Double, ByRef TH As Double, ByRef PassLogReg As PowerTypes.PassLogRegType)
        Dim X As Double
        Dim LamPr As Double
        Dim ZX As Double

        ' When H equals ConstantKeyValue(5) the scaled term is skipped and BSig is just the
        ' complement ConstantKeyValue(0) - TH; Psig, z and SHRPE are not read at all.
        If (H = ConstantTable2.ConstantKeyValue(5)) Then
            BSig = ConstantTable2.ConstantKeyValue(0) - TH
            Exit Sub
        End If

        X = ConstantTable2.ConstantKeyValue(0) - TH
        ZX = ApproximationMath.StandardNormalQuantile(X)
        ' LamPr is |RN0*H| times the root of |Psig*z*(ConstantKeyValue(0) - SHRPE)|, minus the
        ' quantile of ConstantKeyValue(0) - TH; the inner Abs keeps Sqrt from returning NaN when
        ' that product is negative.
        LamPr = System.Math.Abs(RN0 * H) * System.Math.Sqrt(System.Math.Abs(Psig * z * (ConstantTable2.ConstantKeyValue(0) - SHRPE))) - ZX

        ' AltHypo 0 takes the upper tail at LamPr as it is; any other AltHypo multiplies it by
        ' ConstantKeyValue(8) and caps the result at ConstantKeyValue(0) through Min.
        If PassLogReg.AltHypo = 0 Then
            BSig = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(LamPr)
            Exit Sub
        End If

        BSig = System.Math.Min(ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(LamPr)), ConstantTable2.ConstantKeyValue(0))
    End Sub
    '--------------------------------------------


    Public Sub ComputeUpperBound(ByRef H As Double, ByRef RN0 As Double, ByRef z As Double, ByRef SHRPE As Double, ByRef BSig As Double, ByRef Lam As Double, ByRef TH As Double, ByRef PassLogReg As PowerTypes.PassLogRegType)
        Dim LamPr As Double
        Dim X As Double

        ' Same shortcut as ComputeLowerBound: with H at ConstantKeyValue(5), TH is the complement
        ' of Lam and nothing else is read.
        If (H = ConstantTable2.ConstantKeyValue(5)) Then
            TH = ConstantTable2.ConstantKeyValue(0) - Lam
            Exit Sub
        End If

        ' Lam goes in as the H argument and X comes back as the quantile matching
        ' PassLogReg.AltHypo; in the formula below X takes the place of ZX and BSig the place of
        ' Psig.
        ComputeHypoPValue(Lam, PassLogReg.AltHypo, X)

        LamPr = System.Math.Abs(RN0 * H) * System.Math.Sqrt(System.Math.Abs(BSig * z * (ConstantTable2.ConstantKeyValue(0) - SHRPE))) - X
        TH = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(LamPr)
    End Sub        ' ComputeUpperBound
    '---------------------------------------


    '---------------------------------------------
    Public Sub ComputeHypoPValue(ByRef H As Double, ByRef T As Integer, ByRef PLam As Double)
        ' T 0 takes the quantile of ConstantKeyValue(0) - H; any other T first divides H by
        ' ConstantKeyValue(8), mirroring the ConstantKeyValue(8) factor ComputeLowerBound applies
        ' for non-zero AltHypo.
        If (T = 0) Then
            PLam = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - H)
        Else
            PLam = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - H / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub        ' ComputeHypoPValue


    Public Sub ComputeLogRegOutputs(ByRef I As Integer, ByRef J As Integer, ByRef N As Integer, ByRef LB As Double, ByRef XT As Double, ByRef EFF As Double, ByRef LamB As Double, ByRef z As Double, ByRef RN1 As Double, ByRef TH As Double, ByRef SHRPE As Double, ByRef alfa As Double, ByRef Parms(,) As Double, ByRef DTP As Double, ByRef ParmLogReg As PowerTypes.PassLogRegType)
        I = ConstantTable2.ConstantHashValue(0)
        J = ConstantTable2.ConstantHashValue(0)

        ' Every output comes from column N of Parms at fixed ConstantHashValue rows, so N must be
        ' a valid second index or the access throws IndexOutOfRangeException.
        EFF = Parms(ConstantTable2.ConstantHashValue(1), N)
        LamB = Parms(ConstantTable2.ConstantHashValue(2), N)
        TH = Parms(ConstantTable2.ConstantHashValue(12), N)
        SHRPE = Parms(ConstantTable2.ConstantHashValue(7), N)
        alfa = Parms(ConstantTable2.ConstantHashValue(15), N)
        z = Parms(ConstantTable2.ConstantHashValue(8), N)
        RN1 = Parms(ConstantTable2.ConstantHashValue(6), N)

        ' DTP is written only when SHRPE exceeds ConstantKeyValue(5); otherwise it keeps whatever
        ' value the caller passed in.
        If SHRPE > ConstantTable2.ConstantKeyValue(5) Then
            DTP = ConstantTable2.ConstantKeyValue(0) - SHRPE
        End If

        ' LB and XT are not derived here; both are simply reset to ConstantKeyValue(9).
        LB = ConstantTable2.ConstantKeyValue(9)
        XT = ConstantTable2.ConstantKeyValue(9)
    End Sub        ' ComputeLogRegOutputs
End Module        ' PassLogRegBounds
