''' <summary>
''' LoadSCCSDetail copies column J of PAC into Det. SCCSPower computes a single-ratio power from
''' Rho, R, N and Alpha. It presets PowerTrial to a table constant and exits early, leaving that
''' value, whenever Rho, the denominator, A or B is not positive.
''' </summary>
Module SccsDetailReport
    Private Sub LoadSCCSDetail(ByVal J As Integer, ByRef Det As PowerTypes.SCCSDetailType, ByRef PAC As Double(,))
        Det.Finish = 0
        Det.iter = 0
        Det.Alpha = PAC(2, J)
        Det.Power = PAC(1, J)
        Det.Rho = PAC(4, J)
        Det.R = PAC(ConstantTable2.ConstantHashValue(15), J)
        Det.N = PAC(3, J)
        Det.Old1 = ConstantTable2.ConstantKeyValue(9)
        Det.Old2 = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub SCCSPower(ByRef Det As PowerTypes.SCCSDetailType)
        Dim N, A, B, ZCrit, Prob, Beta, R, RRho, Denom, LogDenom, RVar, BetaSqA, DenomSq, Zt As Double

        Det.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        N = Det.N
        A = 0
        B = 0
        Prob = 1 - Det.Alpha / 2
        ZCrit = ApproximationMath.StandardNormalQuantile(Prob)
        If Not (Det.Rho > 0) Then Exit Sub
        Dim Rho As Double = Det.Rho
        Beta = Math.Log(Rho)
        R = Det.R
        RRho = Rho * R
        Denom = RRho + 1 - R
        If Not (Denom > 0) Then Exit Sub
        LogDenom = Math.Log(Denom)
        ' A is twice the expected log-likelihood gain at Beta = log(Rho).
        A = 2 * (RRho / Denom * Beta - LogDenom)
        If Not (A > 0) Then Exit Sub
        RVar = RRho * (1 - R)
        BetaSqA = Beta * Beta / A
        DenomSq = Denom * Denom
        If Not (DenomSq > 0) Then Exit Sub
        B = BetaSqA * RVar / DenomSq
        If Not (B > 0) Then Exit Sub
        ' Power is the normal CDF of (sqrt(N*A) - ZCrit)/sqrt(B), with ZCrit two-sided.
        Zt = (Math.Sqrt(N) * Math.Sqrt(A) - ZCrit) / Math.Sqrt(B)
        Det.PowerTrial = ApproximationMath.StandardNormalCdf(Zt)
    End Sub
End Module
