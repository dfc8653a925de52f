''' <summary>
''' Reads model inputs from one column of a matrix and converts between two linked quantities: G and
''' the probability cbdx. LoadModelParameters copies six entries of column n of A into its ByRef
''' outputs and floors ald. CalculateG and CalculateCbdx share the same inputs and the same derived
''' degrees of freedom, and run one quantile chain in opposite directions. CalculateG turns cbdx
''' into G through an inverse chi-square, and CalculateCbdx turns G back into cbdx through the
''' chi-square CDF.
''' </summary>
Module HydraulicCalculator
    Private Sub LoadModelParameters(ByRef test As Integer,
                    ByRef selectedmodel As Integer,
                    ByRef n As Integer,
                    ByRef pc As Double,
                    ByRef sd As Double,
                    ByRef rh As Double,
                    ByRef al As Double,
                    ByRef ald As Double,
                    ByRef cbd As Double,
                    ByRef wd As Double,
                    ByRef X As Double,
                    ByRef A(,) As Double)

        ' test and selectedmodel are overwritten with the same table value on every call, and n
        ' must be a valid second index of A.
        test = ConstantTable2.ConstantHashValue(0)
        selectedmodel = ConstantTable2.ConstantHashValue(0)
        rh = A(ConstantTable2.ConstantHashValue(1), n)
        al = A(ConstantTable2.ConstantHashValue(12), n)
        wd = A(ConstantTable2.ConstantHashValue(2), n)
        ald = A(ConstantTable2.ConstantHashValue(7), n)
        cbd = A(ConstantTable2.ConstantHashValue(15), n)
        X = A(ConstantTable2.ConstantHashValue(8), n)
        ' ald is raised to ConstantKeyValue(0) when below it, so it never leaves here under that
        ' floor.
        If ald < ConstantTable2.ConstantKeyValue(0) Then
            ald = ConstantTable2.ConstantKeyValue(0)
        End If
        pc = ConstantTable2.ConstantKeyValue(9)
        sd = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub CalculateG(ByRef AlCa As Double,
                    ByRef Vmin As Double,
                    ByRef m As Double,
                    ByRef Fgs As Double,
                    ByRef G As Double,
                    ByRef cbdx As Double)

        Dim DalCa As Double = (ConstantTable2.ConstantKeyValue(0) - Vmin) / ConstantTable2.ConstantKeyValue(8)
        Dim Falca As Double = AlCa - ConstantTable2.ConstantKeyValue(0)
        ' Falca is the degrees of freedom for every distribution call below, so the guard needs it
        ' positive. The guard also needs Fgs above ConstantKeyValue(5) and DalCa below
        ' ConstantKeyValue(11); VB's And evaluates all three tests.
        If (DalCa < ConstantTable2.ConstantKeyValue(11) And Falca > ConstantTable2.ConstantKeyValue(0) And Fgs > ConstantTable2.ConstantKeyValue(5)) Then

            Dim Fwsm15 As Double = ApproximationMath.StandardNormalQuantile(m)
            Dim cbdx15, cbd15, cbd20, FMbm As Double
            ' The normal quantile of m, scaled by sqrt(AlCa), is the noncentrality shared by both
            ' t quantiles.
            cbdx15 = Math.Sqrt(AlCa) * Fwsm15
            Dim Dgsca As Double = ConstantTable2.ConstantKeyValue(0) - DalCa
            cbd20 = ApproximationMath.NoncentralTQuantile(Dgsca, Falca, cbdx15)
            cbd15 = ApproximationMath.NoncentralTQuantile(DalCa, Falca, cbdx15)
            FMbm = ApproximationMath.ChiSquareInverseCdf(cbdx, Falca)
            ' Math.Abs makes the quantile width independent of which quantile is larger; for
            ' example, a width of 2 with FMbm equal to AlCa*Falca gives G = 2*Fgs.
            G = Fgs * Math.Abs(cbd20 - cbd15) * Math.Sqrt(FMbm / (AlCa * Falca))

        Else

            ' When the guard fails, G gets this fixed value instead of an error.
            G = ConstantTable2.ConstantKeyValue(207)

        End If

    End Sub

    Private Sub CalculateCbdx(ByRef AlCa As Double,
                    ByRef Vmin As Double,
                    ByRef m As Double,
                    ByRef Fgs As Double,
                    ByRef G As Double,
                    ByRef cbdx As Double)

        Dim DalCa As Double = (ConstantTable2.ConstantKeyValue(0) - Vmin) / ConstantTable2.ConstantKeyValue(8)
        Dim Falca As Double = AlCa - ConstantTable2.ConstantKeyValue(0)
        If (DalCa < ConstantTable2.ConstantKeyValue(11) And Falca > ConstantTable2.ConstantKeyValue(0) And Fgs > ConstantTable2.ConstantKeyValue(5)) Then
            Dim Fwsm15 As Double = ApproximationMath.StandardNormalQuantile(m)
            Dim cbdx15 As Double = Math.Sqrt(AlCa) * Fwsm15
            ' Reverses CalculateG's last step: G/Fgs is raised to ConstantKeyValue(8), where
            ' CalculateG took a square root, then multiplied by AlCa*Falca.
            Dim Fbmca As Double = AlCa * Falca * (G / Fgs) ^ ConstantTable2.ConstantKeyValue(8)
            Dim cbd15 As Double = ConstantTable2.ConstantKeyValue(0) - DalCa
            Dim cbd20 As Double = ApproximationMath.NoncentralTQuantile(cbd15, Falca, cbdx15)
            Dim CbdS5 As Double = ApproximationMath.NoncentralTQuantile(DalCa, Falca, cbdx15)
            Dim FbmS5 As Double = Fbmca / (cbd20 - CbdS5) ^ ConstantTable2.ConstantKeyValue(8)
            ' ChiSquareCdf maps the isolated argument back to a probability, the counterpart of
            ' ChiSquareInverseCdf in CalculateG.
            cbdx = ApproximationMath.ChiSquareCdf(FbmS5, Falca)
        Else

            ' When the guard fails, cbdx gets ConstantKeyValue(5) and G is left unchanged.
            cbdx = ConstantTable2.ConstantKeyValue(5)
        End If

    End Sub

    ''' <summary>
    ''' With no explicit values, members number from 0 in declaration order, so Test is 0 and ALDL
    ''' is 7.
    ''' </summary>
    Private Enum FlowState As Integer
        Test
        SdMeterModel
        PePaModel
        IPCCModel
        Normal
        [Partial]
        Subcritical
        ALDL
    End Enum

End Module
