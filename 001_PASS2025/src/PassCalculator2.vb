''' <summary>
''' Turns a set of ByRef inputs into results through table-driven numeric steps. IterateEstimate
''' packs its inputs into a work vector and searches for a pair of endpoints, then hands them to
''' NumericalMethods.FindRoot to get Cp. ComputePValue and ComputeLogLikelihood combine normal
''' quantiles and normal CDF values with weights that ClusterAnalysis.ComputeWeightFunction computes
''' from a logarithm. ReadMatrixParameters unpacks one column of a matrix into scalars, using the
''' same row keys that IterateEstimate uses for its work-vector slots. Every slot, threshold and
''' factor comes from ConstantTable2 lookups, and the routines share no state between calls.
''' </summary>
Module PassCalculator2

    ''' <summary>
    ''' Only Cp and FpAlpha are overwritten for the caller. The other ByRef inputs are copied into
    ''' Wxt, with Np and Ns widened to Double, and i2 and Form are passed to every NumericalMethods
    ''' call.
    ''' </summary>
    Public Sub IterateEstimate(ByRef i1 As Integer, ByRef i2 As Integer, ByRef Zw As Double, ByRef Cp As Double, ByRef c As Double, ByRef Fp As Double, ByRef FpAlpha As Double, ByRef Q As Double, ByRef R2 As Double, ByRef AIC As Double, ByRef Np As Integer, ByRef Ns As Integer, ByRef par As Double, ByRef rpar As Double, ByRef Form As PanelFrm)
        Dim Xa As Double
        Dim Xb As Double
        Dim Xvar As Double
        Dim fct As Double
        Dim prevXb As Double
        Dim Zx As Double
        Dim ic As Integer
        Dim mode As Integer
        Dim start As Integer
        Dim cycle As Integer
        Dim digit As Integer
        Dim i As Integer

        'Setup temp vectors to hold data
        Dim Wxt(ConstantTable2.ConstantHashValue(18) - 1) As Double

        ' Slot indexes come from ConstantTable2 lookups. ReadMatrixParameters reads the rows of ij
        ' with the same keys, so a change to one layout needs the matching change in the other.
        Wxt(ConstantTable2.ConstantHashValue(1)) = Zw
        Wxt(ConstantTable2.ConstantHashValue(2)) = Cp
        Wxt(ConstantTable2.ConstantHashValue(12)) = c
        Wxt(ConstantTable2.ConstantHashValue(7)) = Fp
        Wxt(ConstantTable2.ConstantHashValue(15)) = FpAlpha
        Wxt(ConstantTable2.ConstantHashValue(8)) = Q
        Wxt(ConstantTable2.ConstantHashValue(6)) = R2
        Wxt(ConstantTable2.ConstantHashValue(24)) = AIC
        Wxt(ConstantTable2.ConstantHashValue(25)) = Np
        Wxt(ConstantTable2.ConstantHashValue(4)) = Ns
        Wxt(ConstantTable2.ConstantHashValue(3)) = par
        Wxt(ConstantTable2.ConstantHashValue(31)) = rpar
        Xvar = ConstantTable2.ConstantKeyValue(29)
        ' i1 only selects which of the two endpoint searches runs.
        ic = i1

        If ic <> ConstantTable2.ConstantHashValue(1) Then
            fct = ConstantTable2.ConstantKeyValue(96)
            mode = ConstantTable2.ConstantHashValue(4)
            ' Only the sign of the objective at the fixed point fct is kept, and each candidate Xa
            ' below is checked against it.
            Zx = Math.Sign(NumericalMethods.EvaluateObjective(mode, fct, Wxt, i2, Form))
            Xa = ConstantTable2.ConstantKeyValue(87)
            digit = ConstantTable2.ConstantHashValue(1)
            cycle = ConstantTable2.ConstantHashValue(0)
            ' Each pass builds a candidate Xa from digit and cycle. The Select Case shifts i down
            ' by a lookup offset to get digit, and cycle grows each time digit returns to the
            ' start value, which lowers the exponent applied to the base factor.
            For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(97)
                Select Case i
                    Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(25)
                        digit = i
                    Case ConstantTable2.ConstantHashValue(4) To ConstantTable2.ConstantHashValue(64)
                        digit = i - ConstantTable2.ConstantHashValue(25)
                    Case ConstantTable2.ConstantHashValue(121) To ConstantTable2.ConstantHashValue(458)
                        digit = i - ConstantTable2.ConstantHashValue(64)
                    Case ConstantTable2.ConstantHashValue(30) To ConstantTable2.ConstantHashValue(20)
                        digit = i - ConstantTable2.ConstantHashValue(458)
                    Case ConstantTable2.ConstantHashValue(22) To ConstantTable2.ConstantHashValue(108)
                        digit = i - ConstantTable2.ConstantHashValue(20)
                    Case Else
                        digit = i - ConstantTable2.ConstantHashValue(108)
                End Select
                If digit = ConstantTable2.ConstantHashValue(1) Then
                    cycle = cycle + ConstantTable2.ConstantHashValue(1)
                End If
                Xa = (ConstantTable2.ConstantHashValue(4) - digit) * Math.Pow(ConstantTable2.ConstantKeyValue(20), ConstantTable2.ConstantHashValue(0) - cycle)
                mode = ConstantTable2.ConstantHashValue(4)
                Xb = NumericalMethods.EvaluateObjective(mode, Xa, Wxt, i2, Form)
                ' prevXb starts at zero by VB default, so this rise test waits until i passes a
                ' lookup threshold. After that, any rise in the raw objective value ends the
                ' search with the current Xa.
                If Xb > prevXb And i > ConstantTable2.ConstantHashValue(15) Then Exit For
                prevXb = Xb
                ' Xb is reduced to its sign only after prevXb has kept the raw value.
                Xb = Math.Sign(Xb)
                ' Meeting this sign condition ends the loop and leaves Xa and fct as the pair
                ' handed to FindRoot. If no pass meets it, the last candidate Xa is used.
                If Math.Abs(Xb + Zx) = ConstantTable2.ConstantKeyValue(5) And If(Xb = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then Exit For
            Next i
        Else
            ' Here Xa stays fixed and fct is multiplied by the same base factor on each pass, so
            ' this search moves fct instead of Xa.
            Xa = ConstantTable2.ConstantKeyValue(1175)
            fct = ConstantTable2.ConstantKeyValue(37)
            mode = ConstantTable2.ConstantHashValue(4)
            Xb = Math.Sign(NumericalMethods.EvaluateObjective(mode, Xa, Wxt, i2, Form))
            For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(4)
                fct *= ConstantTable2.ConstantKeyValue(20)
                mode = ConstantTable2.ConstantHashValue(4)
                Zx = Math.Sign(NumericalMethods.EvaluateObjective(mode, fct, Wxt, i2, Form))
                If Math.Abs(Xb + Zx) = ConstantTable2.ConstantKeyValue(5) And If(Xb = ConstantTable2.ConstantKeyValue(5), 1, 0) = ConstantTable2.ConstantHashValue(0) Then Exit For
            Next i
        End If

        mode = ConstantTable2.ConstantHashValue(4)
        start = ConstantTable2.ConstantHashValue(0)
        ' FindRoot receives the two endpoints found above, Xvar and the work vector, and its
        ' result becomes Cp for the caller.
        Cp = NumericalMethods.FindRoot(mode, start, Xa, fct, Xvar, Wxt, i2, Form)
        ' FpAlpha is read from a Wxt slot after the root search, not taken from its value on
        ' entry.
        FpAlpha = Wxt(ConstantTable2.ConstantHashValue(48))
    End Sub

    ''' <summary>
    ''' Pias is output only, and its value on entry is ignored.
    ''' </summary>
    Public Sub ComputePValue(ByRef PiasInit As Double, ByRef X As Double, ByRef PiaScratch2 As Double, ByRef Pias As Double, ByRef p1Xtxm As Double, ByRef p1X2X3 As Double, ByRef p1AIC As Double, ByRef p1Xr2 As Double, ByRef a As Integer, ByRef XLog As Integer, ByRef dbF As Double, ByRef Phi As Double, ByRef Form As PanelFrm)
        Dim OneMinusPias As Double
        Dim Zx As Double
        Dim logX As Double
        Dim w0 As Double
        Dim w1 As Double
        Dim test As Double
        Dim Xtranslate As Integer

        OneMinusPias = ConstantTable2.ConstantKeyValue(0) - p1Xtxm
        Zx = ApproximationMath.StandardNormalQuantile(OneMinusPias)
        ' X must be positive: Math.Log gives negative infinity at zero and NaN below it, and
        ' either value would carry through to Pias.
        logX = Math.Log(X)
        Xtranslate = ConstantTable2.ConstantHashValue(0)
        ' The two weight calls differ only in Xtranslate. They give the divisor w0 and the
        ' coefficient w1 applied to the quantile.
        w0 = ClusterAnalysis.ComputeWeightFunction(Xtranslate, XLog, logX, dbF, Phi)
        Xtranslate = ConstantTable2.ConstantHashValue(1)
        w1 = ClusterAnalysis.ComputeWeightFunction(Xtranslate, XLog, logX, dbF, Phi)
        ' Math.Abs keeps Math.Sqrt from returning NaN when the product is negative. A zero p1Xr2
        ' gives infinity or NaN rather than an exception, because the arithmetic is in Double.
        test = Math.Sqrt(Math.Abs(PiasInit * p1X2X3 * PiaScratch2 * logX * logX * (ConstantTable2.ConstantKeyValue(0) - p1AIC) / p1Xr2))
        test -= Zx * w1
        ' When w0 is not above the threshold, the division is skipped and test is replaced by a
        ' fixed table value.
        If w0 > ConstantTable2.ConstantKeyValue(5) Then
            test /= w0
        Else
            test = ConstantTable2.ConstantKeyValue(6)
        End If
        Pias = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(test)
        ' A nonzero a scales the result by a table factor.
        If a <> 0 Then Pias = Pias * ConstantTable2.ConstantKeyValue(8)
    End Sub

    ''' <summary>
    ''' dbChisq is output only. logCp is a weight argument and also a divisor twice, so Cp must be
    ''' positive and its logarithm nonzero.
    ''' </summary>
    Public Sub ComputeLogLikelihood(ByRef dbChisq As Double, ByRef Cp As Double, ByRef a As Double, ByRef Pr As Double, ByRef Pias As Double, ByRef R2 As Double, ByRef p1X2X3 As Double, ByRef LogRegData As PowerTypes.PassLogRegType, ByRef Form As PanelFrm)
        Dim PiasAlt0 As Double
        Dim Pia As Double
        Dim Ytx As Double
        Dim logCp As Double
        Dim Ytym As Double
        Dim Xtxm As Double
        Dim idx As Integer

        ' ComputeHypoPValue fills PiasAlt0 from Pr and the AltHypo setting of LogRegData.
        PassLogRegBounds.ComputeHypoPValue(Pr, LogRegData.AltHypo, PiasAlt0)
        Pia = ConstantTable2.ConstantKeyValue(0) - Pias
        Ytx = ApproximationMath.StandardNormalQuantile(Pia)
        logCp = Math.Log(Cp)
        idx = ConstantTable2.ConstantHashValue(0)
        ' As in ComputePValue, the two weights differ only in their first argument.
        Ytym = ClusterAnalysis.ComputeWeightFunction(idx, LogRegData.XType, logCp, LogRegData.A1, LogRegData.A2)
        idx = ConstantTable2.ConstantHashValue(1)
        Xtxm = ClusterAnalysis.ComputeWeightFunction(idx, LogRegData.XType, logCp, LogRegData.A1, LogRegData.A2)
        dbChisq = Math.Pow(PiasAlt0 * Ytym + Ytx * Xtxm, ConstantTable2.ConstantKeyValue(8))
        ' The powered sum is scaled by Phi and then divided by R2, a, logCp twice, and a table
        ' constant minus p1X2X3. Any zero divisor yields infinity or NaN in Double.
        dbChisq = dbChisq * LogRegData.Phi / R2 / a / logCp / logCp / (ConstantTable2.ConstantKeyValue(0) - p1X2X3)
        ' Int rounds toward negative infinity, so the fractional part is always in [0, 1). That
        ' fraction alone decides between Int(dbChisq) and Int(dbChisq) plus a table constant.
        If dbChisq - Int(dbChisq) > ConstantTable2.ConstantKeyValue(5) Then
            dbChisq = Int(dbChisq) + ConstantTable2.ConstantKeyValue(0)
        Else
            dbChisq = Int(dbChisq)
        End If
    End Sub

    ''' <summary>
    ''' na and nd are reset, column d of ij is read into the scalars, and Sp and alf receive the
    ''' same table value.
    ''' </summary>
    Public Sub ReadMatrixParameters(ByRef na As Integer, ByRef nd As Integer, ByRef d As Integer, ByRef Sp As Double, ByRef alf As Double, ByRef Iz As Double, ByRef Cz As Double, ByRef Ez As Double, ByRef Fz As Double, ByRef Zz As Double, ByRef Bz As Double, ByRef Lz As Double, ByRef ij(,) As Double, ByRef isv As Double, ByRef IsubZero As PowerTypes.PassLogRegType)
        na = ConstantTable2.ConstantHashValue(0)
        nd = ConstantTable2.ConstantHashValue(0)
        ' Each row key matches a Wxt slot key in IterateEstimate: Iz pairs with Zw, Cz with Cp, Zz
        ' with c, Bz with Fp, Lz with FpAlpha, Ez with Q and Fz with R2.
        Iz = ij(ConstantTable2.ConstantHashValue(1), d)
        Cz = ij(ConstantTable2.ConstantHashValue(2), d)
        Zz = ij(ConstantTable2.ConstantHashValue(12), d)
        Bz = ij(ConstantTable2.ConstantHashValue(7), d)
        Lz = ij(ConstantTable2.ConstantHashValue(15), d)
        Ez = ij(ConstantTable2.ConstantHashValue(8), d)
        Fz = ij(ConstantTable2.ConstantHashValue(6), d)
        ' isv is written only when Bz passes the threshold. Otherwise it keeps the value the
        ' caller passed in.
        If Bz > ConstantTable2.ConstantKeyValue(5) Then
            isv = ConstantTable2.ConstantKeyValue(0) - Bz
        End If
        Sp = ConstantTable2.ConstantKeyValue(9)
        alf = ConstantTable2.ConstantKeyValue(9)
    End Sub

End Module
