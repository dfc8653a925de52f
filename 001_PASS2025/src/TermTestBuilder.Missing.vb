Partial Module TermTestBuilder

    ''' <summary>
    ''' Prepares the fit before BuildParameterIndex: the pool array gets one slot for the starting
    ''' values and one for every scoring and Newton-type iteration RunModelFit may store (it keeps what
    ''' Pool(0) and Pool(1) already hold), a zero step length becomes 1, a missing retry count 1, and
    ''' the best and last likelihoods start at the no-value sentinel.
    ''' </summary>
    Public Sub PrepareModelFit(ByRef Model As MixedModelTypes.MxM_Type)
        Dim slots As Integer = 2 + Math.Max(0, Model.Nr.MaxFSIters) + Math.Max(0, Model.Nr.MaxNRIters)
        If Model.Pool Is Nothing Then
            ReDim Model.Pool(slots)
        ElseIf Model.Pool.GetUpperBound(0) < slots Then
            ReDim Preserve Model.Pool(slots)
        End If
        If Model.Nr.Lambda = 0.0 Then Model.Nr.Lambda = 1.0
        If Model.NumGReTries < 1 Then Model.NumGReTries = 1
        Model.Nr.BestLike = ConstantTable2.ConstantKeyValue(9)
        Model.Nr.LastLike = ConstantTable2.ConstantKeyValue(9)
        Model.Nr.BestInd = 0
        Model.FormError = ""
    End Sub

    ''' <summary>
    ''' Builds the hypothesis matrix of every term of the fixed model (BuildTermTest), once its
    ''' labels and contrast matrices exist. The first error ends the pass and is copied to the model.
    ''' </summary>
    Public Sub BuildFixedTermTests(ByRef Model As MixedModelTypes.MxM_Type, ByRef Panel As PASS_2025.PanelFrm)
        Dim term As Integer
        For term = 1 To Model.MdlF.NumTerms
            BuildTermTest(term, Model.MdlF)
            If Len(Model.MdlF.FormError) > 0 Then
                Model.FormError = Model.MdlF.FormError
                Exit Sub
            End If
        Next term
    End Sub

    ''' <summary>
    ''' Evaluates the likelihood of the covariance parameters values(1..NumPlist) for pool
    ''' ThisPtr. The values are written to PList, the group and repeated matrices are rebuilt
    ''' (BuildGroupMatrices, AllocatePermutationMatrices, which sets ROKay), and each subject's
    ''' covariance V = R + sum of Z G Z' is formed from its permutation blocks (BuildPermutationIndex)
    ''' and the random-effect products (BuildRandomEffectMatrices). Summing over subjects gives
    ''' X'V^-1 X (XvxMatrix, inverse XvX1), X'V^-1 y (XvyVector), y'V^-1 y (YvyValue), the fixed
    ''' effects BetaValues and the log-likelihood
    ''' -(sum log|V| + y'V^-1 y - b'X'V^-1 y (+ log|X'V^-1 X| for REML, LikeType 1)) / 2, which goes to
    ''' Pool(ThisPtr).Likelihood and Nr.Likelihood. GOkay is 0 and LikeTrouble 1 when a V or X'V^-1 X
    ''' is not positive definite.
    ''' </summary>
    Public Sub FindLike(ByRef ThisPtr As Integer, ByRef MxModel As MixedModelTypes.MxM_Type, ByRef values() As Double)
        Dim i As Integer
        For i = 1 To MxModel.NumPlist
            MxModel.PList(i).Value = values(i)
        Next i
        MixedModelCalc.BuildGroupMatrices(ThisPtr, MxModel)
        AllocatePermutationMatrices(MxModel.Pool(ThisPtr))

        With MxModel.Pool(ThisPtr)
            .GOkay = 1
            .LikeTrouble = 0
            If .ROKay = 0 Then
                .LikeTrouble = 1
                Exit Sub
            End If
        End With

        Dim p As Integer = MxModel.MdlF.NumXs
        Dim xvx(p, p) As Double, xvy(p) As Double
        Dim yvy As Double = 0.0, logDetV As Double = 0.0
        Dim subject As Integer
        Dim noPanel As PASS_2025.PanelFrm = Nothing
        For subject = 1 To MxModel.NumSubjects
            Dim n As Integer = MxModel.S(subject).ObservationCount
            If n < 1 Then Continue For
            Dim v(n, n) As Double
            ' Repeated (R) part: upper-triangle entries of the subject's permutation blocks.
            Dim count As Integer, rows() As Integer = Nothing, cols() As Integer = Nothing, entries() As Double = Nothing
            SearchSteps.BuildPermutationIndex(ThisPtr, subject, count, rows, cols, entries, MxModel, noPanel)
            For i = 1 To count
                v(rows(i), cols(i)) += entries(i)
                If rows(i) <> cols(i) Then v(cols(i), rows(i)) += entries(i)
            Next i
            ' Random (Z G Z') part of every random component.
            If MxModel.NumRandom > 0 Then
                Dim zgz(,) As MatrixOps.MatrixType = Nothing
                BuildRandomEffectMatrices(MxModel, MxModel.S(subject), zgz)
                Dim component As Integer, group As Integer
                For component = 1 To MxModel.NumRandom
                    For group = 1 To MxModel.GR(component).NumGU
                        Dim block(,) As Double = zgz(component, group).Values
                        If block Is Nothing Then Continue For
                        Dim r As Integer, c As Integer
                        For r = 1 To Math.Min(n, block.GetUpperBound(0))
                            For c = 1 To Math.Min(n, block.GetUpperBound(1))
                                v(r, c) += block(r, c)
                            Next c
                        Next r
                    Next group
                Next component
            End If
            Dim logDet As Double
            Dim factor(,) As Double = CholeskyFactor(n, v, logDet)
            If factor Is Nothing Then
                MxModel.Pool(ThisPtr).GOkay = 0
                MxModel.Pool(ThisPtr).LikeTrouble = 1
                Exit Sub
            End If
            logDetV += logDet
            Dim data As MixedModelTypes.MxM_SDataType = MxModel.S(subject)
            Dim y(n) As Double
            For i = 1 To n
                y(i) = data.Responses(i)
            Next i
            Dim vy() As Double = CholeskySolve(n, factor, y)
            Dim col As Integer, row As Integer
            Dim vx(p)() As Double
            For col = 1 To p
                Dim xc(n) As Double
                For row = 1 To n
                    xc(row) = data.FixedDesign(row, col)
                Next row
                vx(col) = CholeskySolve(n, factor, xc)
            Next col
            For row = 1 To n
                yvy += y(row) * vy(row)
            Next row
            For col = 1 To p
                For row = 1 To n
                    xvy(col) += data.FixedDesign(row, col) * vy(row)
                Next row
                Dim other As Integer
                For other = 1 To p
                    For row = 1 To n
                        xvx(other, col) += data.FixedDesign(row, other) * vx(col)(row)
                    Next row
                Next other
            Next col
        Next subject

        Dim logDetX As Double = 0.0
        Dim beta(p) As Double
        Dim inverse(p, p) As Double
        If p > 0 Then
            Dim xFactor(,) As Double = CholeskyFactor(p, xvx, logDetX)
            If xFactor Is Nothing Then
                MxModel.Pool(ThisPtr).GOkay = 0
                MxModel.Pool(ThisPtr).LikeTrouble = 1
                Exit Sub
            End If
            beta = CholeskySolve(p, xFactor, xvy)
            For i = 1 To p
                Dim unit(p) As Double
                unit(i) = 1.0
                Dim column() As Double = CholeskySolve(p, xFactor, unit)
                Dim k As Integer
                For k = 1 To p
                    inverse(k, i) = column(k)
                Next k
            Next i
        End If
        Dim quadratic As Double = yvy
        For i = 1 To p
            quadratic -= beta(i) * xvy(i)
        Next i
        Dim minus2 As Double = logDetV + quadratic
        If MxModel.LikeType = 1 Then minus2 += logDetX

        With MxModel.Pool(ThisPtr)
            .NumB = p
            .XvxMatrix = xvx
            .XvX1 = inverse
            .XvyVector = xvy
            .YvyValue = yvy
            .BetaValues = beta
            .Likelihood = -minus2 / 2.0
            If Double.IsNaN(.Likelihood) OrElse Double.IsInfinity(.Likelihood) Then .LikeTrouble = 1
        End With
        MxModel.Nr.Likelihood = MxModel.Pool(ThisPtr).Likelihood
    End Sub

    ''' <summary>
    ''' Lower Cholesky factor of the symmetric a(1..n, 1..n) with log|a| in logDet, or Nothing when a
    ''' is not positive definite.
    ''' </summary>
    Private Function CholeskyFactor(ByVal n As Integer, ByVal a(,) As Double, ByRef logDet As Double) As Double(,)
        Dim l(n, n) As Double
        Dim i As Integer, j As Integer, k As Integer
        logDet = 0.0
        For j = 1 To n
            Dim sum As Double = a(j, j)
            For k = 1 To j - 1
                sum -= l(j, k) * l(j, k)
            Next k
            If sum <= 0.0 OrElse Double.IsNaN(sum) Then Return Nothing
            l(j, j) = Math.Sqrt(sum)
            logDet += 2.0 * Math.Log(l(j, j))
            For i = j + 1 To n
                Dim s As Double = a(i, j)
                For k = 1 To j - 1
                    s -= l(i, k) * l(j, k)
                Next k
                l(i, j) = s / l(j, j)
            Next i
        Next j
        Return l
    End Function

    ''' <summary>Solves (L L') x = b for the factor from CholeskyFactor.</summary>
    Private Function CholeskySolve(ByVal n As Integer, ByVal l(,) As Double, ByVal b() As Double) As Double()
        Dim z(n) As Double, x(n) As Double
        Dim i As Integer, k As Integer
        For i = 1 To n
            Dim s As Double = b(i)
            For k = 1 To i - 1
                s -= l(i, k) * z(k)
            Next k
            z(i) = s / l(i, i)
        Next i
        For i = n To 1 Step -1
            Dim s As Double = z(i)
            For k = i + 1 To n
                s -= l(k, i) * x(k)
            Next k
            x(i) = s / l(i, i)
        Next i
        Return x
    End Function

End Module
