''' <summary>
''' Finds every complex root of a polynomial with complex coefficients, using small ByRef helpers
''' that do complex arithmetic on separate real and imaginary parts. PrepareWorkspace turns a real
''' coefficient array into complex work arrays and calls SolveSorted. SolveSorted finds one root at
''' a time with IterateRotations, divides each root out of a working copy, optionally refines every
''' root against the full polynomial, and sorts the roots by real part. Coefficient arrays are
''' 1-based, with index k holding the coefficient of z^(k−1) and index degree+1 the leading one. A
''' failure signalled through info stops the chain early.
''' </summary>
Module ComplexMath
    'Operations with complex numbers
    Public Sub ComplexAdd(ByRef ar As Double, ByRef ai As Double, ByRef br As Double, ByRef bi As Double, ByRef cr As Double, ByRef ci As Double)
        cr = ar + br
        ci = ai + bi
    End Sub

    ''' <summary>
    ''' Multiplies by the conjugate of b over |b|²: for a = 1+2i and b = 3+4i, dk = 25, cr =
    ''' (3+8)/25 = 0.44 and ci = (6−4)/25 = 0.08.
    ''' </summary>
    Public Sub ComplexDivide(ByRef ar As Double, ByRef ai As Double, ByRef br As Double, ByRef bi As Double, ByRef cr As Double, ByRef ci As Double)
        ' When both real parts equal the key-5 constant, ai/bi is returned as the real part and
        ' the key-5 constant as the imaginary part, without forming dk.
        If ar = ConstantTable2.ConstantKeyValue(5) And br = ConstantTable2.ConstantKeyValue(5) Then
            cr = ai / bi
            ci = ConstantTable2.ConstantKeyValue(5)
        ElseIf br * br + bi * bi > ConstantTable2.ConstantKeyValue(5) Then
            Dim dk As Double
            dk = br * br + bi * bi
            cr = (br * ar + bi * ai) / dk
            ci = (br * ai - bi * ar) / dk
        Else
            ' A divisor whose squared magnitude is not above the key-5 constant yields the key-5
            ' constant in both parts instead of a division.
            cr = ConstantTable2.ConstantKeyValue(5)
            ci = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    Public Sub ComplexMultiply(ByRef ar As Double, ByRef ai As Double, ByRef br As Double, ByRef bi As Double, ByRef cr As Double, ByRef ci As Double)
        cr = ar * br - ai * bi
        ci = ar * bi + ai * br
    End Sub

    ''' <summary>
    ''' Uses the polar form: the magnitude r comes from the root of the modulus, and the angle from
    ''' Atan2Safe divided by the key-8 constant.
    ''' </summary>
    Public Sub ComplexSqrt(ByRef ar As Double, ByRef ai As Double, ByRef cr As Double, ByRef ci As Double)
        If ai = ConstantTable2.ConstantKeyValue(5) And ar >= ConstantTable2.ConstantKeyValue(5) Then
            ci = ConstantTable2.ConstantKeyValue(5)
            cr = Math.Sqrt(ar)
            Return
        End If

        Dim theta As Double
        Dim r As Double
        ' Below the key-10911 limit the modulus is formed from squares; above it, the sum of
        ' absolute parts replaces the modulus so no large product is squared.
        If Math.Abs(ar) < ConstantTable2.ConstantKeyValue(10911) And Math.Abs(ai) < ConstantTable2.ConstantKeyValue(10911) Then
            r = Math.Sqrt(Math.Sqrt(ar * ar + ai * ai))
        Else
            r = Math.Sqrt(Math.Abs(ar) + Math.Abs(ai))
        End If
        theta = NumericHelpers.Atan2Safe(ai, ar)
        cr = r * Math.Cos(theta / ConstantTable2.ConstantKeyValue(8))
        ci = r * Math.Sin(theta / ConstantTable2.ConstantKeyValue(8))
    End Sub

    ''' <summary>
    ''' Refines one root estimate (zRe, zIm) in place by Laguerre-style steps on coefficients
    ''' 1..degree+1. info is set to 1 only when the running error bound exceeds the key-736
    ''' constant, and z then keeps its last iterate. With polish 0 it also stops once the step is
    ''' small relative to |z|.
    ''' </summary>
    Public Sub IterateRotations(ByRef coefIm() As Double, ByRef coefRe() As Double, ByRef degree As Integer, ByRef zIm As Double, ByRef zRe As Double, ByRef epsilon As Double, ByRef polish As Integer, ByRef info As Integer)
        Dim lastNorm As Double
        Dim gmIm As Double
        Dim gmRe As Double
        Dim gpIm As Double
        Dim gpRe As Double
        Dim sqIm As Double
        Dim sqRe As Double
        Dim hIm As Double
        Dim hRe As Double
        Dim qIm As Double
        Dim qRe As Double
        Dim gSqIm As Double
        Dim gSqRe As Double
        Dim gIm As Double
        Dim gRe As Double
        Dim dxRe As Double
        Dim dxIm As Double
        Dim tIm As Double
        Dim tRe As Double
        Dim dxNorm As Double
        Dim nextIm As Double
        Dim nextRe As Double
        Dim compareValue As Double
        Dim idx As Integer
        Dim ddpRe As Double
        Dim ddpIm As Double
        Dim dpRe As Double
        Dim dpIm As Double
        Dim errBound As Double
        Dim absZ As Double
        Dim pIm As Double
        Dim pRe As Double
        Dim iter As Integer

        Dim tolerance As Double = ConstantTable2.ConstantKeyValue(10912)
        ' The initial value is overwritten at once: the convergence tolerance is epsilon scaled by
        ' the key-10913 constant.
        tolerance = epsilon * ConstantTable2.ConstantKeyValue(10913)
        Dim maxIter As Integer = ConstantTable2.ConstantHashValue(149)
        ' lastNorm starts as |z|, so the first step-growth test compares a step length with the
        ' starting point's size.
        lastNorm = Math.Sqrt(zIm * zIm + zRe * zRe)

        For iter = 1 To maxIter
            ' Horner's scheme from the leading coefficient down evaluates p in pRe/pIm and p' in
            ' dpRe/dpIm, and accumulates the second-order term in ddpRe/ddpIm.
            pRe = coefRe(degree + 1)
            pIm = coefIm(degree + 1)
            errBound = Math.Sqrt(pIm * pIm + pRe * pRe)
            dpIm = ConstantTable2.ConstantKeyValue(5)
            dpRe = ConstantTable2.ConstantKeyValue(5)
            ddpIm = ConstantTable2.ConstantKeyValue(5)
            ddpRe = ConstantTable2.ConstantKeyValue(5)
            absZ = Math.Sqrt(zIm * zIm + zRe * zRe)

            For idx = degree To 1 Step -1
                ComplexMultiply(zRe, zIm, ddpRe, ddpIm, tRe, tIm)
                ComplexAdd(tRe, tIm, dpRe, dpIm, ddpRe, ddpIm)
                ComplexMultiply(zRe, zIm, dpRe, dpIm, tRe, tIm)
                ComplexAdd(tRe, tIm, pRe, pIm, dpRe, dpIm)
                ComplexMultiply(zRe, zIm, pRe, pIm, tRe, tIm)
                ComplexAdd(tRe, tIm, coefRe(idx), coefIm(idx), pRe, pIm)
                ' errBound grows like the evaluation's rounding bound: the current |p| plus |z|
                ' times the previous bound, starting from the leading coefficient's size.
                errBound = Math.Sqrt(pIm * pIm + pRe * pRe) + absZ * errBound
                If errBound > ConstantTable2.ConstantKeyValue(736) Then
                    info = 1
                    Return
                End If
            Next idx

            errBound = tolerance * errBound
            ' If |p| is within the rounding bound, z is accepted as a root and the routine returns
            ' with info unchanged.
            If Math.Sqrt(pIm * pIm + pRe * pRe) <= errBound Then
                dxIm = ConstantTable2.ConstantKeyValue(5)
                dxRe = ConstantTable2.ConstantKeyValue(5)
                Return
            End If

            ' g = p'/p. h adds g² to the key-48 constant times ddp/p. The term under the square
            ' root is (degree−1)(degree·h − g²).
            ComplexDivide(dpRe, dpIm, pRe, pIm, gRe, gIm)
            tRe = gRe
            tIm = gIm
            ComplexMultiply(gRe, gIm, tRe, tIm, gSqRe, gSqIm)
            tRe = ConstantTable2.ConstantKeyValue(48) * ddpRe
            tIm = ConstantTable2.ConstantKeyValue(48) * ddpIm
            ComplexDivide(tRe, tIm, pRe, pIm, qRe, qIm)
            ComplexAdd(qRe, qIm, gSqRe, gSqIm, hRe, hIm)
            tRe = (degree - 1) * (degree * hRe - gSqRe)
            tIm = (degree - 1) * (degree * hIm - gSqIm)
            ComplexSqrt(tRe, tIm, sqRe, sqIm)
            gpRe = gRe + sqRe
            gpIm = gIm + sqIm
            gmRe = gRe - sqRe
            gmIm = gIm - sqIm
            Dim gpNorm As Double = Math.Sqrt(gpRe * gpRe + gpIm * gpIm)
            compareValue = Math.Sqrt(gmRe * gmRe + gmIm * gmIm)
            ' Of g plus or minus the root, the larger magnitude is kept as the denominator, so
            ' degree divided by it gives the smaller of the two candidate steps.
            If gpNorm < compareValue Then
                gpRe = gmRe
                gpIm = gmIm
            End If

            tRe = degree
            tIm = ConstantTable2.ConstantKeyValue(5)
            ComplexDivide(tRe, tIm, gpRe, gpIm, dxRe, dxIm)
            nextRe = zRe - dxRe
            nextIm = zIm - dxIm
            ' An update that leaves z unchanged in floating point ends the iteration.
            If zIm = nextIm And zRe = nextRe Then Exit For
            zRe = nextRe
            zIm = nextIm
            dxNorm = Math.Sqrt(dxRe * dxRe + dxIm * dxIm)
            ' After ConstantHashValue(8) iterations, a step no shorter than the previous one is
            ' taken as stalled convergence and ends the loop.
            If iter > ConstantTable2.ConstantHashValue(8) And dxNorm >= lastNorm Then Exit For
            lastNorm = dxNorm
            If polish = 0 Then
                Dim stepNorm As Double = Math.Sqrt(dxRe * dxRe + dxIm * dxIm)
                compareValue = epsilon * Math.Sqrt(zRe * zRe + zIm * zIm)
                If stepNorm < compareValue Then Exit For
            End If
        Next iter
    End Sub

    ''' <summary>
    ''' Puts the roots of the degree-degree polynomial into rootRe/rootIm at indices 1..degree,
    ''' sorted by ascending real part. It returns early, leaving later entries unset, when any
    ''' IterateRotations call reports info greater than 0.
    ''' </summary>
    Public Sub SolveSorted(ByRef coefIm() As Double, ByRef coefRe() As Double, ByRef degree As Integer, ByRef rootIm() As Double, ByRef rootRe() As Double, ByRef polish As Integer, ByRef epsilon As Double, ByRef info As Integer)
        Dim prodIm As Double
        Dim prodRe As Double
        Dim oldRe As Double
        Dim oldIm As Double
        Dim j As Integer
        Dim accRe As Double
        Dim accIm As Double
        Dim zRe As Double
        Dim zIm As Double
        Dim k As Integer
        Dim idx As Integer
        Dim upperBound As Integer = ConstantTable2.ConstantHashValue(76)
        ' The work copies hold indices up to ConstantHashValue(76), so degree+1 must not exceed
        ' that limit.
        Dim workIm(upperBound) As Double
        Dim workRe(upperBound) As Double

        For idx = 1 To degree + 1
            workRe(idx) = coefRe(idx)
            workIm(idx) = coefIm(idx)
        Next idx

        For idx = degree To 1 Step -1
            zIm = ConstantTable2.ConstantKeyValue(45)
            zRe = ConstantTable2.ConstantKeyValue(5)
            info = 0
            ' Each root search starts from the same point and passes polish 1, so only the
            ' unchanged-z, stalled-step and convergence tests end it.
            IterateRotations(workIm, workRe, idx, zIm, zRe, epsilon, 1, info)
            If info = 1 Then Return
            ' An imaginary part this small relative to the real part (key-8 constant times epsilon
            ' to the key-8 power) is treated as rounding noise and set to the key-5 constant.
            If Math.Abs(zIm) <= ConstantTable2.ConstantKeyValue(8) * epsilon ^ ConstantTable2.ConstantKeyValue(8) * Math.Abs(zRe) Then
                zIm = ConstantTable2.ConstantKeyValue(5)
            End If
            rootIm(idx) = zIm
            rootRe(idx) = zRe

            ' Synthetic division by (z − root): each work(j) takes the running quotient
            ' coefficient, which is then multiplied by z and added to the old work(j). This leaves
            ' the polynomial of degree idx−1 in work(1..idx) for the next root.
            accRe = workRe(idx + 1)
            accIm = workIm(idx + 1)
            For j = idx To 1 Step -1
                oldIm = workIm(j)
                oldRe = workRe(j)
                workRe(j) = accRe
                workIm(j) = accIm
                ComplexMultiply(zRe, zIm, accRe, accIm, prodRe, prodIm)
                ComplexAdd(prodRe, prodIm, oldRe, oldIm, accRe, accIm)
            Next j
        Next idx

        If polish = 1 Then
            For idx = 1 To degree
                info = 0
                ' Each stored root is refined against the original, undeflated coefficients; the
                ' array elements are passed ByRef, so the refined values replace the stored ones.
                IterateRotations(coefIm, coefRe, degree, rootIm(idx), rootRe(idx), epsilon, polish, info)
                If info > 0 Then Return
            Next idx
        End If

        ' Insertion sort on real part. When the inner loop runs to completion, k ends at 0, so the
        ' held root is placed at index 1.
        For idx = ConstantTable2.ConstantHashValue(2) To degree
            zIm = rootIm(idx)
            zRe = rootRe(idx)
            For k = idx - 1 To 1 Step -1
                If rootRe(k) <= zRe Then Exit For
                rootIm(k + 1) = rootIm(k)
                rootRe(k + 1) = rootRe(k)
            Next k
            rootIm(k + 1) = zIm
            rootRe(k + 1) = zRe
        Next idx
    End Sub

    ''' <summary>
    ''' Builds complex coefficient arrays with zero imaginary parts, solves them with polishing, and
    ''' copies the sorted roots into rootRe/rootIm at indices 1..degree.
    ''' </summary>
    Public Sub PrepareWorkspace(ByRef mode As Integer, ByRef degree As Integer, ByRef epsilon As Double, ByRef coefficients() As Double, ByRef rootRe() As Double, ByRef rootIm() As Double, ByRef info As Integer)
        Dim j As Integer
        Dim workRe(degree + 1) As Double
        Dim workIm(degree + 1) As Double
        Dim solvedRe(degree) As Double
        Dim solvedIm(degree) As Double

        If mode = 0 Then
            ' With mode 0 the first coefficient is replaced by the key-0 constant and only
            ' coefficients 2..degree+1 come from the input.
            For j = 1 To degree + 1
                If j > 1 Then
                    workRe(j) = coefficients(j)
                Else
                    workRe(j) = ConstantTable2.ConstantKeyValue(0)
                End If
                workIm(j) = ConstantTable2.ConstantKeyValue(5)
            Next j
        Else
            For j = 1 To degree + 1
                workRe(j) = coefficients(j)
                workIm(j) = ConstantTable2.ConstantKeyValue(5)
            Next j
        End If

        info = 0
        SolveSorted(workIm, workRe, degree, solvedIm, solvedRe, 1, epsilon, info)
        For j = 1 To degree
            If info = 0 Then
                rootRe(j) = solvedRe(j)
                rootIm(j) = solvedIm(j)
            Else
                ' Any failure reported by SolveSorted fills every output root with the key-5
                ' constant, so callers must check info rather than the values.
                rootRe(j) = ConstantTable2.ConstantKeyValue(5)
                rootIm(j) = ConstantTable2.ConstantKeyValue(5)
            End If
        Next j
    End Sub

    ''' <summary>
    ''' Groups an integer index with seven Double fields; as a structure it is copied on assignment.
    ''' </summary>
    Public Structure Sample
        Public Index As Integer
        Public Value As Double
        Public Slope As Double
        Public Offset As Double
        Public Weight As Double
        Public Spread As Double
        Public Limit As Double
        Public Scale As Double
    End Structure
End Module
