''' <summary>
''' Finds a scalar Cbdav by bisection over a weighted numerical integral, and uses it to convert
''' between Alca and Rhca. SolveCbdav lays a grid of points over a chi-square range and weights each
''' point by a BuildWeights factor times a gamma density. It then halves a bracket on Cbdav until
''' the weighted sum matches vmin. CalculateAlca and CalculateRhca each call SolveCbdav to get
''' edalFh, then run the chi-square step in opposite directions. LoadModelParameters repeats
''' HydraulicCalculator's column-loading routine.
''' </summary>
Module ProfileSolver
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

        test = ConstantTable2.ConstantHashValue(0)
        selectedmodel = ConstantTable2.ConstantHashValue(0)
        rh = A(ConstantTable2.ConstantHashValue(1), n)
        al = A(ConstantTable2.ConstantHashValue(12), n)
        wd = A(ConstantTable2.ConstantHashValue(2), n)
        ald = A(ConstantTable2.ConstantHashValue(7), n)
        cbd = A(ConstantTable2.ConstantHashValue(15), n)
        X = A(ConstantTable2.ConstantHashValue(8), n)
        ' Same floor as in HydraulicCalculator: ald is never returned below ConstantKeyValue(0).
        If ald < ConstantTable2.ConstantKeyValue(0) Then
            ald = ConstantTable2.ConstantKeyValue(0)
        End If
        pc = ConstantTable2.ConstantKeyValue(9)
        sd = ConstantTable2.ConstantKeyValue(9)
    End Sub

    Private Sub CalculateAlca(ByRef edalDalca As Double, ByRef edalVmin As Double, ByRef edalm As Double, ByRef edalFgs As Double, ByRef edalAlca As Double, ByRef edalRhca As Double, ByRef edalFh As Double)
        Dim edalFmb As Double
        ' edalFalca, one less step of ConstantKeyValue(0) than edalDalca, is the degrees of
        ' freedom for both chi-square calls.
        Dim edalFalca As Double = edalDalca - ConstantTable2.ConstantKeyValue(0)
        edalFh = SolveCbdav(edalDalca, edalVmin, edalm)
        edalFmb = ApproximationMath.ChiSquareInverseCdf(edalRhca, edalFalca)
        ' Math.Abs keeps the square root real if edalFmb and edalFalca differ in sign.
        edalAlca = edalFgs * edalFh * Math.Sqrt(Math.Abs(edalFmb / edalFalca))
    End Sub

    Private Sub CalculateRhca(ByRef edalDalca As Double, ByRef edalVmin As Double, ByRef edalm As Double, ByRef edalFgs As Double, ByRef edalAlca As Double, ByRef edalRhca As Double, ByRef edalFh As Double)
        Dim edalFmb As Double
        Dim edalFalca As Double = edalDalca - ConstantTable2.ConstantKeyValue(0)
        edalFh = SolveCbdav(edalDalca, edalVmin, edalm)
        ' Inverts CalculateAlca: it solves its formula for the chi-square argument, and
        ' ChiSquareCdf then returns the matching probability in edalRhca.
        edalFmb = edalFalca / edalFh ^ ConstantTable2.ConstantKeyValue(8) * (edalAlca / edalFgs) ^ ConstantTable2.ConstantKeyValue(8)
        edalRhca = ApproximationMath.ChiSquareCdf(edalFmb, edalFalca)
    End Sub

    Private Sub BuildWeights(ByRef n As Integer, ByRef R() As Double)
        ' CInt rounds halves to even, so ald, the number of loop pairs, depends on that rounding
        ' when n/ConstantKeyValue(8) is not whole.
        Dim ald As Integer = CInt(n / ConstantTable2.ConstantKeyValue(8) - ConstantTable2.ConstantKeyValue(0))
        Dim mmax As Integer = n + ConstantTable2.ConstantHashValue(1)
        ReDim R(mmax)
        Dim j As Integer = ConstantTable2.ConstantHashValue(1)
        R(j) = ConstantTable2.ConstantKeyValue(0)

        ' Each pass writes two slots, giving the interior the pattern ConstantKeyValue(50),
        ' ConstantKeyValue(8) between the end values ConstantKeyValue(0).
        For i = ConstantTable2.ConstantHashValue(1) To ald
            j = j + ConstantTable2.ConstantHashValue(1)
            R(j) = ConstantTable2.ConstantKeyValue(50)
            j = j + ConstantTable2.ConstantHashValue(1)
            R(j) = ConstantTable2.ConstantKeyValue(8)
        Next i

        j = j + ConstantTable2.ConstantHashValue(1)
        R(j) = ConstantTable2.ConstantKeyValue(50)

        ' If j has reached mmax, the array grows by ConstantHashValue(1) so that the closing write
        ' below stays in range.
        If j >= mmax Then
            ReDim Preserve R(mmax + ConstantTable2.ConstantHashValue(1))
        End If

        j = j + ConstantTable2.ConstantHashValue(1)
        R(j) = ConstantTable2.ConstantKeyValue(0)
    End Sub

    Private Function SolveCbdav(ByVal DalCa As Double, ByVal vmin As Double, ByVal m As Double) As Double
        Dim n As Integer
        Dim AlCa, RhCa, Fs, Fsd, Rhc15val, Cbdx As Double
        Dim mmax As Integer
        Dim Fws(), AlCaD(), rhc(), Rhcd15() As Double
        Dim Cbdav, CbDmax, cbdmin, do5val, AlCadMin, i, SumFsd, ci, CbdD, Vdif As Double
        Dim i1, i2 As Integer
        n = ConstantTable2.ConstantHashValue(541)
        ReDim Fws(0)
        ' Rhc15val is the normal quantile at the midpoint-style probability (m +
        ' ConstantKeyValue(0)) / ConstantKeyValue(8).
        Cbdx = (m + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)
        Rhc15val = ApproximationMath.StandardNormalQuantile(Cbdx)
        AlCa = DalCa - ConstantTable2.ConstantKeyValue(0)
        AlCadMin = ConstantTable2.ConstantKeyValue(206)
        Cbdx = ConstantTable2.ConstantKeyValue(0) - AlCadMin
        ' The grid runs from AlCadMin up to the chi-square quantile at ConstantKeyValue(0) -
        ' AlCadMin, split into n steps of size Fs.
        Fs = (ApproximationMath.ChiSquareInverseCdf(Cbdx, AlCa) - AlCadMin) / n
        mmax = n + ConstantTable2.ConstantHashValue(1)
        ReDim AlCaD(mmax), rhc(mmax)
        ' Fsd scales the step for the weights from BuildWeights. Fws is reallocated there, so its
        ' ReDim above only initialises it.
        Fsd = Fs / ConstantTable2.ConstantKeyValue(51)
        Call BuildWeights(n, Fws)

        For i1 = ConstantTable2.ConstantHashValue(1) To mmax
            AlCaD(i1) = AlCadMin + Fs * (i1 - ConstantTable2.ConstantHashValue(1))
            ' Each grid point's contribution is its integration weight times the gamma density at
            ' that point, with shape taken from AlCa.
            rhc(i1) = Fws(i1) * Fsd * ApproximationMath.GammaDensity(AlCaD(i1), AlCa)
        Next i1

        cbdmin = ConstantTable2.ConstantKeyValue(5)
        CbDmax = ConstantTable2.ConstantKeyValue(10)
        do5val = CbDmax
        ci = ConstantTable2.ConstantKeyValue(0)

        ' The second guard compares the lower bound cbdmin against the moving upper bound
        ' do5val, so the loop ends once the bracket closes.
        Do While (Math.Abs(ci) > ConstantTable2.ConstantKeyValue(29) Or ci < ConstantTable2.ConstantKeyValue(5)) And cbdmin < do5val
            ' Each pass tests the midpoint of the bracket. RhCa is the grid threshold above which
            ' points count toward the sum.
            Cbdav = (cbdmin + do5val) / ConstantTable2.ConstantKeyValue(8)
            RhCa = AlCa * (Rhc15val / Cbdav) ^ ConstantTable2.ConstantKeyValue(8)
            ReDim Rhcd15(mmax)

            For i2 = ConstantTable2.ConstantHashValue(1) To mmax
                ' Rhcd15 is rebuilt every pass because it depends on the current Cbdav; index 0
                ' stays at its default 0.
                Rhcd15(i2) = Math.Sqrt(DalCa) * (-Rhc15val + Cbdav * Math.Sqrt(AlCaD(i2) / AlCa))
            Next i2

            SumFsd = ConstantTable2.ConstantKeyValue(5)

            For i = ConstantTable2.ConstantKeyValue(0) To mmax Step ConstantTable2.ConstantKeyValue(0)
                ' The nested If and the following Math.Abs leave Vdif as 0 or 1, so only grid
                ' points with AlCaD above RhCa add to SumFsd.
                Vdif = -If(If(AlCaD(CInt(i)) > RhCa, 1, 0) > ConstantTable2.ConstantHashValue(0), 1, 0)
                Vdif = Math.Abs(Vdif)
                CbdD = rhc(CInt(i)) * (ConstantTable2.ConstantKeyValue(8) * ApproximationMath.StandardNormalCdf(Rhcd15(CInt(i))) - ConstantTable2.ConstantKeyValue(0)) * Vdif
                SumFsd = SumFsd + CbdD
            Next i

            ' Treats SumFsd as rising with Cbdav: a sum above vmin pulls the upper bound down,
            ' otherwise the lower bound moves up. ci keeps the signed residual for the loop guard.
            If SumFsd > vmin Then do5val = Cbdav Else cbdmin = Cbdav

            ci = SumFsd - vmin
        Loop

        ' If the loop guard fails on entry, Cbdav keeps the Double default 0, and that value is
        ' returned.
        Return Cbdav
    End Function

    ''' <summary>
    ''' With no explicit values, members number from 0, so Test is 0 and ALDL is 7.
    ''' </summary>
    Private Enum SolverState As Integer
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
