''' <summary>
''' Computes, for one ydk entry of a PowerWorkspace, the power of seven F-based tests built from
''' hypothesis and error matrices, and separately lays out report headers. ComputePower drives the
''' calculation: it clears IsSet, lets ComputeProducts fill PowerSum and PowerProduct, builds
''' effect, hypothesis and error matrices from the workspace design, and reduces them through
''' eigenvalues and determinants. It then resets the Detail arrays through InitDetailArrays and
''' fills slots 0 to 6. Each power is ConstantKeyValue(0) minus a noncentral F CDF evaluated at a
''' quantile taken at ConstantKeyValue(0) minus Alpha. WriteReport works apart from the calculation:
''' it fills a header from StringTable text by report type and writes ydc, and for type 3 also yah,
''' back to the workspace.
''' </summary>
Module ModelSolver3
    Private Enum FitModel
        Fixed = 0
        Linear = 1
        Quadratic = 2
        Cubic = 3
        Weighted = 4
        Rational = 5
        Exponential = 6
    End Enum

    ''' <summary>
    ''' Fills Detail.PowerSum and Detail.PowerProduct for ydk(index) from the yfi values of
    ''' workspace.X and the entry's Flags. Take c as ConstantKeyValue(0) and flags 1,0,1,1,0,0 in
    ''' the six-value branch. PowerProduct is then (v1−c)(v3−c)(v4−c). PowerSum is N minus the
    ''' product, multiplied by (v4−c) only.
    ''' </summary>
    Private Sub ComputeProducts(ByRef index As Integer, ByRef workspace As SampleSizeCalc.PowerWorkspace)
        Dim idx As Integer
        Dim limit As Integer
        Dim values() As Double
        Dim product As Double
        Dim count As Integer
        Dim diff As Double

        ' ComputePower clears IsSet just before calling here, so from that caller this six-value
        ' branch is the one taken.
        If workspace.ydk(index).Detail.IsSet = 0 Then
            count = 6
            limit = 3
            ' ReDim values(6) gives indices 0 to 6, and index 0 is never read, so values(idx)
            ' lines up with X(idx) and Flags(idx).
            ReDim values(count)
            product = ConstantTable2.ConstantKeyValue(0)
            For idx = 1 To count
                values(idx) = workspace.X(idx).yfi
                ' Only the first limit (three) values can enter product, and only when above
                ' ConstantKeyValue(5); a value at or below it leaves product unchanged.
                If idx <= limit AndAlso values(idx) > ConstantTable2.ConstantKeyValue(5) Then
                    product *= values(idx)
                End If
            Next idx
            With workspace.ydk(index)
                ' PowerSum must be set from product before the flag loop, because flagged values
                ' beyond limit scale it in place.
                .Detail.PowerSum = workspace.N - product
                .Detail.PowerProduct = ConstantTable2.ConstantKeyValue(0)
                For idx = 1 To count
                    If .Flags(idx) = 1 Then
                        diff = values(idx) - ConstantTable2.ConstantKeyValue(0)
                        .Detail.PowerProduct = .Detail.PowerProduct * diff
                        ' Flagged values 4 to 6 multiply both PowerProduct and PowerSum, while
                        ' flagged values 1 to 3 multiply PowerProduct only.
                        If idx > limit Then
                            .Detail.PowerSum = .Detail.PowerSum * diff
                        End If
                    End If
                Next idx
            End With
        Else
            ' The three-value branch applies the same product and PowerProduct rules, but PowerSum
            ' stays N minus product with no further scaling.
            limit = 3
            ReDim values(limit)
            product = ConstantTable2.ConstantKeyValue(0)
            For idx = 1 To limit
                values(idx) = workspace.X(idx).yfi
                If values(idx) > ConstantTable2.ConstantKeyValue(5) Then
                    product *= values(idx)
                End If
            Next idx
            With workspace.ydk(index)
                .Detail.PowerSum = workspace.N - product
                .Detail.PowerProduct = ConstantTable2.ConstantKeyValue(0)
                For idx = 1 To limit
                    If .Flags(idx) = 1 Then
                        diff = values(idx) - ConstantTable2.ConstantKeyValue(0)
                        .Detail.PowerProduct = .Detail.PowerProduct * diff
                    End If
                Next idx
            End With
        End If
    End Sub

    ''' <summary>
    ''' Computes the seven test results for ydk(index), using K(groupIndex) as the multiplier of the
    ''' effect term. Each Detail slot 0 to 6 receives degrees of freedom (ydy, ydz), a statistic
    ''' (Buffer2), the value passed last to NoncentralFCdf (Buffer), a critical value (yef), a CDF
    ''' value (ydx) and Power.
    ''' </summary>
    Private Sub ComputePower(ByRef index As Integer, ByRef groupIndex As Integer, ByRef workspace As SampleSizeCalc.PowerWorkspace)
        Dim det1 As Double
        Dim det2 As Double
        Dim det3 As Double
        Dim productMat(,) As Double
        Dim cholMat(,) As Double
        Dim errSquare(,) As Double
        Dim hypErr(,) As Double
        Dim adjCrit0 As Double
        Dim adjCrit1 As Double
        Dim adjCrit2 As Double
        Dim adjCrit3 As Double
        Dim startTest As Integer
        Dim denomTerm As Double
        Dim doneFlag As Integer
        Dim copiedFlag As Integer
        Dim eigVals() As Double
        Dim eigVecs(,) As Double
        Dim invEigDiag(,) As Double
        Dim rotated(,) As Double
        Dim scaled(,) As Double
        Dim weights() As Double
        Dim scaleFactor As Double
        Dim effectMat(,) As Double
        Dim contrastInv(,) As Double
        Dim hypMat(,) As Double
        Dim errMat(,) As Double
        Dim totalMat(,) As Double
        Dim errScaled(,) As Double
        Dim errScaledInv(,) As Double
        Dim row As Integer
        Dim col As Integer
        Dim k1 As Integer
        Dim k2 As Integer
        Dim hypDf As Integer
        Dim respDim As Integer
        Dim cholFlag As Integer
        Dim sumEig As Double
        Dim sumEigWeight As Double
        Dim sumEigSq As Double
        Dim sumEigSqWeight As Double
        Dim scaleT As Double
        Dim scaleG As Double
        Dim dfNumer As Double
        Dim dfDenom As Double
        Dim noncentrality As Double
        Dim num As Double
        Dim den As Double
        Dim zNum As Double
        Dim zDen As Double
        Dim crossSum As Double
        Dim adjust1 As Double
        Dim adjust2 As Double
        Dim critScale As Double
        Dim prodTerm As Double

        With workspace.ydk(index)
            ' IsSet must be cleared before ComputeProducts runs, because that routine chooses its
            ' branch from it.
            .Detail.IsSet = 0
            .Detail.yev = workspace.ycp.xya
            ComputeProducts(index, workspace)
            hypDf = .yfm
            respDim = .yfo
            ReDim effectMat(hypDf, respDim)
            .Detail.N = workspace.N
            ' yer is N minus yai and serves below in degrees of freedom and scaling; for N = 20
            ' and yai = 4 it is 16.
            .Detail.yer = workspace.N - workspace.yai
            ' yen is resized to yai slots plus index 0, then receives a copy of yaq(1..yai).
            ReDim workspace.ydk(index).Detail.yen(workspace.yai)
            For row = 1 To workspace.yai
                .Detail.yen(row) = workspace.yaq(row)
            Next row
            .Detail.yeo = workspace.yas
            ' effectMat (hypDf × respDim) accumulates
            ' yfk(row,k1)·K(groupIndex)·xzu(k1,k2)·yfn(k2,col) over k1 up to yai and k2 up to ybg.
            ' The result is yfk·xzu·yfn scaled by the group multiplier.
            For row = 1 To hypDf
                For col = 1 To respDim
                    For k1 = 1 To workspace.yai
                        For k2 = 1 To workspace.ybg
                            effectMat(row, col) = effectMat(row, col) + .yfk(row, k1) * workspace.K(groupIndex) * workspace.xzu(k1, k2) * .yfn(k2, col)
                        Next k2
                    Next k1
                Next col
            Next row
            ReDim contrastInv(hypDf, hypDf)
            ' Only the diagonal k2 = k1 is summed, so contrastInv(row,col) = Σ
            ' yfk(row,k)·yfk(col,k)/yaq(k); every yaq(k) must be nonzero.
            For row = 1 To hypDf
                For col = 1 To hypDf
                    For k1 = 1 To workspace.yai
                        k2 = k1
                        contrastInv(row, col) = contrastInv(row, col) + .yfk(row, k1) * .yfk(col, k2) / workspace.yaq(k1)
                    Next k1
                Next col
            Next row
            ' EliminatePivot works on contrastInv with hypDf as its order and reports a
            ' determinant in det1; hypMat below uses contrastInv as it stands after this call.
            MatrixOps.EliminatePivot(contrastInv, hypDf, det1, GlobalState.NumericTolerance)
            ReDim hypMat(respDim, respDim)
            ' hypMat (respDim × respDim) is effectMatᵀ·contrastInv·effectMat.
            For row = 1 To respDim
                For col = 1 To respDim
                    For k1 = 1 To hypDf
                        For k2 = 1 To hypDf
                            hypMat(row, col) = hypMat(row, col) + effectMat(k1, row) * contrastInv(k1, k2) * effectMat(k2, col)
                        Next k2
                    Next k1
                Next col
            Next row
            ReDim errMat(respDim, respDim)
            ' errMat is yfnᵀ·ycp.xyg·yfn, taken over the same respDim response columns as hypMat.
            For row = 1 To respDim
                For col = 1 To respDim
                    For k1 = 1 To workspace.ybg
                        For k2 = 1 To workspace.ybg
                            errMat(row, col) = errMat(row, col) + .yfn(k1, row) * workspace.ycp.xyg(k1, k2) * .yfn(k2, col)
                        Next k2
                    Next k1
                Next col
            Next row
        End With

        cholFlag = 0
        MatrixOps.FactorizeCholesky(0, errMat, cholMat, respDim, det1, cholFlag, GlobalState.NumericTolerance)
        MatrixOps.MultiplyTransposedLeft(0, respDim, respDim, respDim, errMat, errMat, errSquare)
        MatrixOps.MultiplyTransposedLeft(0, respDim, respDim, respDim, hypMat, errMat, hypErr)
        ReDim eigVals(respDim)
        ReDim eigVecs(respDim, respDim)
        ' eigVals and eigVecs are 1-based with respDim entries, matching every loop that reads
        ' them below.
        MatrixOps.ComputeEigenDecomposition(respDim, 1, errMat, eigVals, eigVecs)
        ReDim invEigDiag(respDim, respDim)
        ' invEigDiag is diagonal. Entries for eigenvalues above ConstantKeyValue(5) hold
        ' ConstantKeyValue(0)/eigVal, and all other entries take ConstantKeyValue(5), so a zero or
        ' negative eigenvalue is never divided by.
        For row = 1 To respDim
            For col = 1 To respDim
                If row <> col Then
                    invEigDiag(row, col) = ConstantTable2.ConstantKeyValue(5)
                Else
                    If eigVals(row) > ConstantTable2.ConstantKeyValue(5) Then
                        invEigDiag(row, col) = ConstantTable2.ConstantKeyValue(0) / eigVals(row)
                    Else
                        invEigDiag(row, col) = ConstantTable2.ConstantKeyValue(5)
                    End If
                End If
            Next col
        Next row
        ReDim rotated(respDim, respDim)
        ' eigVecs and hypMat are combined into rotated, then rotated and invEigDiag into scaled;
        ' only the diagonal of scaled is kept, giving one weight per eigenvalue.
        MatrixOps.ComputeSymmetricProduct(0, respDim, respDim, eigVecs, hypMat, rotated)
        ReDim scaled(respDim, respDim)
        MatrixOps.MultiplyTransposedLeft(0, respDim, respDim, respDim, rotated, invEigDiag, scaled)
        ReDim weights(respDim)
        For row = 1 To respDim
            weights(row) = scaled(row, row)
        Next row

        With workspace.ydk(index).Detail
            ' InitDetailArrays must run before any slot of ydx, ydy, ydz, Buffer, Buffer2, yef,
            ' Power or yeu is written below, since it reallocates them and drops earlier contents.
            InitDetailArrays(workspace.ydk(index).Detail)
            sumEig = ConstantTable2.ConstantKeyValue(5)
            sumEigWeight = ConstantTable2.ConstantKeyValue(5)
            sumEigSq = ConstantTable2.ConstantKeyValue(5)
            sumEigSqWeight = ConstantTable2.ConstantKeyValue(5)
            ' Four eigenvalue sums (plain, weighted, squared, squared weighted) feed scaleT,
            ' scaleG, dfNumer, dfDenom and noncentrality.
            For row = 1 To respDim
                sumEig += eigVals(row)
                sumEigWeight += eigVals(row) * weights(row)
                sumEigSq += eigVals(row) * eigVals(row)
                sumEigSqWeight += eigVals(row) * eigVals(row) * weights(row)
            Next row
            num = hypDf * sumEigSq + ConstantTable2.ConstantKeyValue(8) * sumEigSqWeight
            den = hypDf * sumEig + ConstantTable2.ConstantKeyValue(8) * sumEigWeight
            ' Each ratio in this group uses the same guard: a denominator equal to
            ' ConstantKeyValue(5) yields ConstantKeyValue(5) instead of a division.
            If den <> ConstantTable2.ConstantKeyValue(5) Then
                scaleT = num / den
            Else
                scaleT = ConstantTable2.ConstantKeyValue(5)
            End If
            If sumEig <> ConstantTable2.ConstantKeyValue(5) Then
                scaleG = sumEigSq / sumEig
            Else
                scaleG = ConstantTable2.ConstantKeyValue(5)
            End If
            If scaleT <> ConstantTable2.ConstantKeyValue(5) Then
                dfNumer = hypDf * sumEig / scaleT
            Else
                dfNumer = ConstantTable2.ConstantKeyValue(5)
            End If
            ' dfDenom is yer·(Σλ)²/Σλ². For eigenvalues 2 and 2 this is yer·16/8, so dfDenom =
            ' 2·yer, and equal eigenvalues in general give respDim·yer.
            If sumEigSq <> ConstantTable2.ConstantKeyValue(5) Then
                dfDenom = .yer * sumEig * sumEig / sumEigSq
            Else
                dfDenom = ConstantTable2.ConstantKeyValue(5)
            End If
            If scaleT <> ConstantTable2.ConstantKeyValue(5) Then
                noncentrality = sumEigWeight / scaleT
            Else
                noncentrality = ConstantTable2.ConstantKeyValue(5)
            End If
            zNum = ConstantTable2.ConstantKeyValue(8) * .yer * sumEigSq + .yer * .yer * sumEig * sumEig
            zDen = .yer * (.yer + ConstantTable2.ConstantKeyValue(8)) * sumEigSq
            crossSum = ConstantTable2.ConstantKeyValue(5)
            ' crossSum adds λi·λj once for each pair with i > j, so respDim = 3 gives λ2λ1 + λ3λ1
            ' + λ3λ2. For respDim = 1 the loop does not run.
            For k1 = 2 To respDim
                For k2 = 1 To k1 - 1
                    crossSum += eigVals(k1) * eigVals(k2)
                Next k2
            Next k1
            zDen += crossSum * ConstantTable2.ConstantKeyValue(8) * .yer
            adjust1 = ConstantTable2.ConstantKeyValue(5)
            adjust2 = ConstantTable2.ConstantKeyValue(5)
            If zDen <> ConstantTable2.ConstantKeyValue(5) Then
                adjust1 = zNum / (zDen * respDim)
            Else
                adjust1 = ConstantTable2.ConstantKeyValue(5)
            End If
            ' adjust2 uses Detail.N, copied from workspace.N earlier, together with zNum and zDen.
            num = (zNum * .N - ConstantTable2.ConstantKeyValue(8) * zDen) / respDim
            den = .yer * zDen - zNum
            If den <> ConstantTable2.ConstantKeyValue(5) Then
                adjust2 = num / den
            Else
                adjust2 = ConstantTable2.ConstantKeyValue(5)
            End If
            ' Both adjustment factors pass through MinDouble against ConstantKeyValue(0) before
            ' they scale the degrees of freedom of the yef(1) and yef(2) quantiles.
            adjust2 = NumericHelpers.MinDouble(adjust2, ConstantTable2.ConstantKeyValue(0))
            adjust1 = NumericHelpers.MinDouble(adjust1, ConstantTable2.ConstantKeyValue(0))
            .yfb = ConstantTable2.ConstantKeyValue(5)
            .yfa = ConstantTable2.ConstantKeyValue(5)
            ' yfb is the trace of hypMat; yfa is the trace of errMat, multiplied by yer
            ' afterwards.
            For row = 1 To respDim
                .yfb = .yfb + hypMat(row, row)
                .yfa = .yfa + errMat(row, row)
            Next row
            .yfa = .yfa * .yer
            ' Slots 0 to 2 use hypDf·respDim and respDim·yer, and slot 3 uses hypDf and yer. For
            ' hypDf = 3, respDim = 2 and yer = 16, slots 0 to 2 get 6 and 32, and slot 3 gets 3
            ' and 16.
            .ydy(1) = hypDf * respDim
            .ydz(1) = respDim * .yer
            .ydy(2) = hypDf * respDim
            .ydz(2) = respDim * .yer
            .ydy(0) = .ydy(1)
            .ydz(0) = .ydz(1)
            .ydy(3) = hypDf
            .ydz(3) = .yer
            ' Buffer2(1) is (yfb/ydy(1)) divided by (yfa/ydz(1)), a ratio of trace per degree of
            ' freedom, and is copied into slots 0, 2 and 3.
            .Buffer2(1) = .yfb / .ydy(1) / (.yfa / .ydz(1))
            .Buffer2(2) = .Buffer2(1)
            .Buffer2(0) = .Buffer2(1)
            .Buffer2(3) = .Buffer2(1)
            ChartCalculations.EstimateFitParameters(respDim, errMat, .yec, .yee)
            .yed = .yec + .yee / .yer
            ' When yed is not above NumericTolerance, it is rebuilt from yec alone.
            If .yed <= GlobalState.NumericTolerance Then
                .yed = .yec / ConstantTable2.ConstantKeyValue(8)
            End If
            ' Buffer(1) is ydy(1)·Buffer2(1), six times the trace ratio when ydy(1) = 6; all four
            ' slots share it.
            .Buffer(1) = .ydy(1) * .Buffer2(1)
            .Buffer(2) = .Buffer(1)
            .Buffer(0) = .Buffer(1)
            .Buffer(3) = .Buffer(1)
            ' StepSize and SD are derived only when Buffer(1) exceeds ConstantKeyValue(5), because
            ' SD divides by it; otherwise both take ConstantKeyValue(9). N·StepSize² reduces to
            ' |yfb/ybg|, so SD is the root of that over Buffer(1).
            If .Buffer(1) > ConstantTable2.ConstantKeyValue(5) Then
                .StepSize = Math.Sqrt(Math.Abs(.yfb / .N / workspace.ybg))
                .SD = Math.Sqrt(Math.Abs(.N * .StepSize * .StepSize / .Buffer(1)))
            Else
                .StepSize = ConstantTable2.ConstantKeyValue(9)
                .SD = ConstantTable2.ConstantKeyValue(9)
            End If
            .yef(0) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .ydy(0), .ydz(0), ConstantTable2.ConstantKeyValue(5)))
            .yef(3) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .ydy(3), .ydz(3), ConstantTable2.ConstantKeyValue(5)))
            ' This power block for slots 0 and 3 runs only when yec lies within
            ' ConstantKeyValue(15) of ConstantKeyValue(0); otherwise ydx and Power for both slots
            ' take ConstantKeyValue(9).
            If Math.Abs(.yec - ConstantTable2.ConstantKeyValue(0)) < ConstantTable2.ConstantKeyValue(15) Then
                .ydx(0) = ApproximationMath.NoncentralFCdf(.yef(0), .ydy(0), .ydz(0), .Buffer(0))
                .Power(0) = ConstantTable2.ConstantKeyValue(0) - .ydx(0)
                If respDim > 1 Then
                    ' With more than one response, the slot-3 value passed to NoncentralFCdf is
                    ' Buffer(3) divided by respDim; with one response, Buffer(3) is passed
                    ' unchanged.
                    .ydx(3) = ApproximationMath.NoncentralFCdf(.yef(3), .ydy(3), .ydz(3), .Buffer(3) / respDim)
                    .Power(3) = ConstantTable2.ConstantKeyValue(0) - .ydx(3)
                Else
                    .ydx(3) = ApproximationMath.NoncentralFCdf(.yef(3), .ydy(3), .ydz(3), .Buffer(3))
                    .Power(3) = ConstantTable2.ConstantKeyValue(0) - .ydx(3)
                End If
            Else
                .ydx(0) = ConstantTable2.ConstantKeyValue(9)
                .Power(0) = ConstantTable2.ConstantKeyValue(9)
                .ydx(3) = ConstantTable2.ConstantKeyValue(9)
                .Power(3) = ConstantTable2.ConstantKeyValue(9)
            End If
            ' critScale multiplies each unadjusted critical value for slots 0 to 3, and all four
            ' powers below are then read from one distribution with dfNumer, dfDenom and
            ' noncentrality.
            critScale = scaleG / scaleT * dfDenom / dfNumer * hypDf / .yer
            ' Slots 1 and 2 differ only in the factor applied to both degrees of freedom of their
            ' quantile: adjust1 for slot 1, adjust2 for slot 2.
            .yef(1) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .ydy(1) * adjust1, .ydz(1) * adjust1, ConstantTable2.ConstantKeyValue(5)))
            adjCrit1 = .yef(1) * critScale
            .ydx(1) = ApproximationMath.NoncentralFCdf(adjCrit1, dfNumer, dfDenom, noncentrality)
            .Power(1) = ConstantTable2.ConstantKeyValue(0) - .ydx(1)
            .yef(2) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .ydy(2) * adjust2, .ydz(2) * adjust2, ConstantTable2.ConstantKeyValue(5)))
            adjCrit2 = .yef(2) * critScale
            .ydx(2) = ApproximationMath.NoncentralFCdf(adjCrit2, dfNumer, dfDenom, noncentrality)
            .Power(2) = ConstantTable2.ConstantKeyValue(0) - .ydx(2)
            ' These assignments for slots 3 and 0 replace the yef, ydx and Power values those
            ' slots received in the yec-guarded block above.
            .yef(3) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .ydy(3), .ydz(3), ConstantTable2.ConstantKeyValue(5)))
            adjCrit3 = .yef(3) * critScale
            .ydx(3) = ApproximationMath.NoncentralFCdf(adjCrit3, dfNumer, dfDenom, noncentrality)
            .Power(3) = ConstantTable2.ConstantKeyValue(0) - .ydx(3)
            .yef(0) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .ydy(0), .ydz(0), ConstantTable2.ConstantKeyValue(5)))
            adjCrit0 = .yef(0) * critScale
            .ydx(0) = ApproximationMath.NoncentralFCdf(adjCrit0, dfNumer, dfDenom, noncentrality)
            .Power(0) = ConstantTable2.ConstantKeyValue(0) - .ydx(0)
            ' A is hypDf, B is respDim and S is their minimum; for A = 3 and B = 2 that gives S =
            ' 2, ydu = 9 and ydw = 4.
            .A = hypDf
            .B = respDim
            If .A < .B Then
                .S = .A
            Else
                .S = .B
            End If
            .ydu = .A * .A
            .ydw = .B * .B
            ReDim totalMat(respDim, respDim)
            ReDim errScaledInv(respDim, respDim)
            ReDim errScaled(respDim, respDim)
            ' errScaled is errMat·yer, errScaledInv starts as a copy of it, and totalMat is hypMat
            ' + errScaled. Only errScaledInv and totalMat go through EliminatePivot below.
            For row = 1 To respDim
                For col = 1 To respDim
                    errScaled(row, col) = errMat(row, col) * .yer
                    errScaledInv(row, col) = errScaled(row, col)
                    totalMat(row, col) = hypMat(row, col) + errMat(row, col) * .yer
                Next col
            Next row
            MatrixOps.EliminatePivot(errScaledInv, respDim, det2, GlobalState.NumericTolerance)
            MatrixOps.EliminatePivot(totalMat, respDim, det3, GlobalState.NumericTolerance)
            MatrixOps.MultiplyMatrices(0, respDim, respDim, respDim, errScaled, totalMat, productMat)
            ' yeu(4) is det2/det3 from the two EliminatePivot calls; a det3 equal to
            ' ConstantKeyValue(5) gives ConstantKeyValue(0) instead.
            If det3 <> ConstantTable2.ConstantKeyValue(5) Then
                .yeu(4) = det2 / det3
            Else
                .yeu(4) = ConstantTable2.ConstantKeyValue(0)
            End If
            ' yeu(5) and yeu(6) take hypMat's inner product with totalMat and with errScaledInv,
            ' each as it stands after EliminatePivot.
            .yeu(5) = MatrixOps.ComputeInnerProduct(respDim, hypMat, totalMat)
            .yeu(6) = MatrixOps.ComputeInnerProduct(respDim, hypMat, errScaledInv)
            ' Slots 4 to 6 start with the slot-0 numerator degrees of freedom, hypDf·respDim.
            .ydy(4) = .ydy(0)
            .ydy(5) = .ydy(0)
            .ydy(6) = .ydy(0)
            copiedFlag = 0
            doneFlag = 0
            ' When PowerProduct equals ConstantKeyValue(0), slot 4 uses B·PowerProduct and
            ' PowerProduct + PowerSum − B as degrees of freedom, and its statistic comes from
            ' yeu(4). Slots 5 and 6 copy every slot-4 result, and doneFlag then skips the separate
            ' slot-5 and slot-6 computation.
            If .PowerProduct = ConstantTable2.ConstantKeyValue(0) Then
                .ydy(4) = .B * .PowerProduct
                .ydz(4) = .PowerProduct + .PowerSum - .B
                If .IsSet = 1 Then
                    .Buffer(4) = (ConstantTable2.ConstantKeyValue(0) - .yeu(4)) / .yeu(4)
                    .Buffer2(4) = .Buffer(4) * .ydz(4) / .ydy(4)
                Else
                    ' On this path Buffer2(4) is built from yeu(4) first, and Buffer(4) is scaled
                    ' from it by ydz(4)/ydy(4).
                    .Buffer2(4) = (ConstantTable2.ConstantKeyValue(0) - .yeu(4)) / .yeu(4)
                    .Buffer(4) = .Buffer2(4) * .ydz(4) / .ydy(4)
                End If
                .yef(4) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .ydy(4), .ydz(4), ConstantTable2.ConstantKeyValue(5)))
                .ydx(4) = ApproximationMath.NoncentralFCdf(.yef(4), .ydy(4), .ydz(4), .Buffer(4))
                .Power(4) = ConstantTable2.ConstantKeyValue(0) - .ydx(4)
                .ydy(5) = .ydy(4)
                .ydz(5) = .ydz(4)
                .Buffer(5) = .Buffer(4)
                .Buffer2(5) = .Buffer2(4)
                .yef(5) = .yef(4)
                .ydx(5) = .ydx(4)
                .Power(5) = .Power(4)
                .ydy(6) = .ydy(4)
                .ydz(6) = .ydz(4)
                .Buffer(6) = .Buffer(4)
                .Buffer2(6) = .Buffer2(4)
                .yef(6) = .yef(4)
                .ydx(6) = .ydx(4)
                .Power(6) = .Power(4)
                copiedFlag = 1
                doneFlag = 1
            End If
            If doneFlag = 0 Then
                If copiedFlag = 0 Then
                    ' scaleFactor is ConstantKeyValue(0) when ydy(4) is at most
                    ' ConstantKeyValue(51). Otherwise it is the root of (ydu·ydw −
                    ' ConstantKeyValue(50)) over (ydu + ydw − ConstantKeyValue(154)). It falls
                    ' back to ConstantKeyValue(0) unless both parts exceed NumericTolerance, so
                    ' the root is only taken of a positive ratio.
                    If .ydy(4) <= ConstantTable2.ConstantKeyValue(51) Then
                        scaleFactor = ConstantTable2.ConstantKeyValue(0)
                    Else
                        denomTerm = .ydu + .ydw - ConstantTable2.ConstantKeyValue(154)
                        If denomTerm > GlobalState.NumericTolerance Then
                            prodTerm = .ydu * .ydw - ConstantTable2.ConstantKeyValue(50)
                            If prodTerm > GlobalState.NumericTolerance Then
                                scaleFactor = Math.Sqrt(Math.Abs(prodTerm / denomTerm))
                            Else
                                scaleFactor = ConstantTable2.ConstantKeyValue(0)
                            End If
                        Else
                            scaleFactor = ConstantTable2.ConstantKeyValue(0)
                        End If
                    End If
                    ' Slot 4's denominator degrees of freedom depend on scaleFactor. yeu(4) is
                    ' replaced by ConstantKeyValue(0) minus its 1/scaleFactor power, so it must
                    ' still hold det2/det3 when this runs.
                    .ydz(4) = scaleFactor * (.yer - (.B - .A + ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(8)) - (.ydy(4) - ConstantTable2.ConstantKeyValue(8)) / ConstantTable2.ConstantKeyValue(8)
                    .yeu(4) = ConstantTable2.ConstantKeyValue(0) - .yeu(4) ^ (ConstantTable2.ConstantKeyValue(0) / scaleFactor)
                    ' startTest = 4 makes the shared loop below cover slots 4, 5 and 6.
                    startTest = 4
                Else
                    startTest = 5
                End If
                ' ydz(5) = S·(yer − B + S), which is 32 for S = 2, B = 2 and yer = 16. yeu(5) and
                ' yeu(6) are divided by S, and yeu(6) is then mapped to x/(ConstantKeyValue(0) +
                ' x).
                .ydz(5) = .S * (.yer - .B + .S)
                .yeu(5) = .yeu(5) / .S
                .ydz(6) = .S * (.yer - .B - ConstantTable2.ConstantKeyValue(0)) + ConstantTable2.ConstantKeyValue(8)
                .ydy(6) = .ydy(4)
                .yeu(6) = .yeu(6) / .S
                .yeu(6) = .yeu(6) / (ConstantTable2.ConstantKeyValue(0) + .yeu(6))
                ' Each slot from startTest to 6 is computed only when its ydz exceeds
                ' ConstantKeyValue(5). Buffer2 is (yeu/ydy) over ((ConstantKeyValue(0) −
                ' yeu)/ydz), Buffer is ydy·Buffer2, and Power follows from the CDF at the critical
                ' value. A slot without a positive ydz gets ConstantKeyValue(9) in all five
                ' outputs.
                For row = startTest To 6
                    If .ydz(row) > ConstantTable2.ConstantKeyValue(5) Then
                        .Buffer2(row) = .yeu(row) / .ydy(row) / ((ConstantTable2.ConstantKeyValue(0) - .yeu(row)) / .ydz(row))
                        .yef(row) = CDbl(ApproximationMath.NoncentralFQuantile(ConstantTable2.ConstantKeyValue(0) - .Alpha, .ydy(row), .ydz(row), ConstantTable2.ConstantKeyValue(5)))
                        .Buffer(row) = .ydy(row) * .Buffer2(row)
                        .ydx(row) = ApproximationMath.NoncentralFCdf(.yef(row), .ydy(row), .ydz(row), .Buffer(row))
                        .Power(row) = ConstantTable2.ConstantKeyValue(0) - .ydx(row)
                    Else
                        .Buffer2(row) = ConstantTable2.ConstantKeyValue(9)
                        .yef(row) = ConstantTable2.ConstantKeyValue(9)
                        .Buffer(row) = ConstantTable2.ConstantKeyValue(9)
                        .ydx(row) = ConstantTable2.ConstantKeyValue(9)
                        .Power(row) = ConstantTable2.ConstantKeyValue(9)
                    End If
                Next row
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lays out the report header for reportType 1, 2 or 3 from StringTable entries, puts
    ''' workspace.ybl on the first title line and sets workspace.ydc to 1. Any other reportType
    ''' leaves header and workspace unchanged. details is read only for type 1, to build the title.
    ''' </summary>
    Private Sub WriteReport(ByRef reportType As Integer, ByRef groupIndex As Integer, ByRef rowIndex As Integer, ByRef colIndex As Integer, ByRef spare As Integer, ByRef details(,,) As SampleSizeCalc.DetailState, ByRef workspace As SampleSizeCalc.PowerWorkspace, ByRef header As PassStructures.HeType, ByRef rulers() As PassStructures.RulerType)
        Dim title As String
        Dim headLead As String
        Dim head1 As String
        Dim head2 As String
        Dim head3 As String
        Dim head4 As String
        Dim head5 As String
        Dim head6 As String
        Dim head7 As String
        Dim head8 As String
        Dim head9 As String
        Dim row1Label As String
        Dim row1Value1 As String
        Dim row1Value2 As String
        Dim row1Value3 As String
        Dim row1Value4 As String
        Dim row1Value5 As String
        Dim row2Label As String
        Dim row2Value2 As String
        Dim row2Value3 As String
        Dim row2Value4 As String
        Dim row2Value5 As String
        Dim row3Label As String
        Dim row3Value2 As String
        Dim row3Value3 As String
        Dim row3Value4 As String
        Dim row3Value5 As String
        Dim optionFlag As Integer
        Dim blank As String = ""

        ' All labels and cell texts are fetched up front, so each case only chooses how to pack
        ' them; entries left as blank produce empty cells.
        head9 = StringTable.GetString(2508669)
        row2Value2 = blank
        row3Value2 = StringTable.GetString(2539340)
        row1Value2 = StringTable.GetString(2526352)
        head5 = StringTable.GetString(2523200)
        row2Value3 = StringTable.GetString(2526494)
        row3Value3 = StringTable.GetString(2526487)
        row1Value3 = StringTable.GetString(2523167)
        head6 = StringTable.GetString(2539309)
        row2Value4 = blank
        row3Value4 = StringTable.GetString(2526494)
        row1Value4 = StringTable.GetString(2526487)
        head7 = StringTable.GetString(2526725)
        row2Value5 = blank
        row3Value5 = StringTable.GetString(2539340)
        row1Value5 = StringTable.GetString(2523211)
        head8 = StringTable.GetString(2539297)
        head2 = StringTable.GetString(2539276)
        headLead = StringTable.GetString(2508517)
        head1 = StringTable.GetString(2508664)
        row2Label = StringTable.GetString(2512340)
        row3Label = StringTable.GetString(2534308)
        row1Label = StringTable.GetString(2526465)
        head3 = StringTable.GetString(2526664)
        row1Value1 = StringTable.GetString(2508735)
        head4 = StringTable.GetString(2512270)

        Select Case reportType
            Case 1
                header.PageTitleSettings.Line1a = workspace.ybl
                With details(groupIndex, rowIndex, colIndex)
                    ' An ObsCount of 1 wraps yem and yep in fixed text pieces; any other count
                    ' uses yem alone after a different prefix. Both forms then receive a common
                    ' leading piece.
                    If .ObsCount = 1 Then
                        title = StringTable.GetString(2523324) & .yem & StringTable.GetString(2523316) & CStr(.yep) & StringTable.GetString(2523288)
                    Else
                        title = StringTable.GetString(2523280) & .yem
                    End If
                End With
                title = StringTable.GetString(2523286) & title
                ArgumentPacker.SetTreeReportTitle(title, StringTable.GetString(2523722), 0, header)
                ' Rows are packed in the order row2, row3, row1, then the nine headings follow;
                ' only the row1 line carries a value in its fourth cell.
                ArgumentPacker.PackEight(blank, blank, row2Label, blank, row2Value2, row2Value3, row2Value4, row2Value5, header)
                ArgumentPacker.PackEight(blank, blank, row3Label, blank, row3Value2, row3Value3, row3Value4, row3Value5, header)
                ArgumentPacker.PackEight(blank, blank, row1Label, row1Value1, row1Value2, row1Value3, row1Value4, row1Value5, header)
                ArgumentPacker.PackNine(head1, head2, head3, head4, head5, head6, head7, head8, head9, header)
                optionFlag = workspace.yco
                ' yco = 0 adds a single entry through SetReportEntry. Any other value adds two entries
                ' through SetReportEntries.
                If optionFlag = 0 Then
                    ArgumentPacker.SetReportEntry(StringTable.GetString(2539276), header)
                Else
                    ArgumentPacker.SetReportEntries(New String() {StringTable.GetString(2526664), StringTable.GetString(2512270)}, header)
                End If
                workspace.ydc = 1
            Case 2
                header.PageTitleSettings.Line1a = workspace.ybl
                ArgumentPacker.SetReportTitle(StringTable.GetString(2523897), 0, header)
                ' Type 2 packs ten headings in one call and adds a footer, without the three label
                ' rows.
                ArgumentPacker.PackTen(StringTable.GetString(2508517), head2, head9, StringTable.GetString(2523852), StringTable.GetString(2523962), StringTable.GetString(2523953), StringTable.GetString(2523968), StringTable.GetString(2530326), StringTable.GetString(2530524), StringTable.GetString(2530519), header)
                ArgumentPacker.AddFooter1Object(StringTable.GetString(2528373), header, 0)
                workspace.ydc = 1
            Case 3
                header.PageTitleSettings.Line1a = workspace.ybl
                title = StringTable.GetString(2528449)
                ' Type 3 clears workspace.yah and gives each row an extra leading blank cell. Rows
                ' therefore use PackNine and the headings PackTen with headLead first, one column
                ' wider than type 1.
                workspace.yah = ""
                ArgumentPacker.SetReportTitle(title, 0, header)
                ArgumentPacker.PackNine(blank, blank, blank, row2Label, blank, row2Value2, row2Value3, row2Value4, row2Value5, header)
                ArgumentPacker.PackNine(blank, blank, blank, row3Label, blank, row3Value2, row3Value3, row3Value4, row3Value5, header)
                ArgumentPacker.PackNine(blank, blank, blank, row1Label, row1Value1, row1Value2, row1Value3, row1Value4, row1Value5, header)
                ArgumentPacker.PackTen(headLead, head1, head2, head3, head4, head5, head6, head7, head8, head9, header)
                optionFlag = workspace.yco
                If optionFlag = 0 Then
                    ArgumentPacker.SetReportEntry(StringTable.GetString(2539276), header)
                Else
                    ArgumentPacker.SetReportEntries(New String() {StringTable.GetString(2526664), StringTable.GetString(2512270)}, header)
                End If
                workspace.ydc = 1
                ArgumentPacker.AddFooter1Object(StringTable.GetString(2528373), header, 0)
        End Select
    End Sub

    ''' <summary>
    ''' Reallocates the per-test arrays of detail to indices 0 to 6, seven slots matching the slots
    ''' ComputePower fills. ReDim without Preserve discards earlier contents and leaves each element
    ''' at the Double default.
    ''' </summary>
    Private Sub InitDetailArrays(ByRef detail As SampleSizeCalc.DetailState)
        Dim upper As Integer = 6
        ReDim detail.ydx(upper)
        ReDim detail.ydy(upper)
        ReDim detail.ydz(upper)
        ReDim detail.Buffer2(upper)
        ReDim detail.yef(upper)
        ReDim detail.Buffer(upper)
        ReDim detail.Power(upper)
        ReDim detail.yeu(upper)
        ReDim detail.Buffer3(upper)
    End Sub
End Module
