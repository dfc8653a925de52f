''' <summary>
''' The generic solvers and integrators of NumericalMethods. Every routine here works on an
''' objective chosen by a numeric code (the first argument at every call site) and a 1-based
''' parameter vector the caller packs. The objectives themselves are looked up in a table of
''' delegates (RegisterObjective, RegisterBivariate) filled by the modules that own the formulas;
''' a code with no entry raises NotImplementedException naming the code, so a missing formula
''' never gives a silent wrong answer.
''' Searches that find no root return the "no value" marker ConstantKeyValue(9), the value the
''' callers test for (a solved value not above ConstantKeyValue(5) is treated as failed).
''' </summary>
Partial Module NumericalMethods

    ''' <summary>An objective of one variable: x, the caller's parameter vector (slots may be
    ''' written back, e.g. the power at the solution), the caller's extra integer (row, status or
    ''' iteration count) and the owning panel.</summary>
    Public Delegate Function ObjectiveFunction(ByVal x As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object) As Double

    ''' <summary>An integrand of two variables with a 1-based parameter vector.</summary>
    Public Delegate Function BivariateFunction(ByVal x As Double, ByVal y As Double, ByVal params() As Double) As Double

    Private ReadOnly objectiveTable As New Dictionary(Of Integer, ObjectiveFunction)
    Private ReadOnly bivariateTable As New Dictionary(Of Integer, BivariateFunction)

    Private Const DefaultIterations As Integer = 500
    Private Const MaxBracketSteps As Integer = 60

    ''' <summary>Enters (or replaces) the objective used for code.</summary>
    Public Sub RegisterObjective(ByVal code As Integer, ByVal objective As ObjectiveFunction)
        SyncLock objectiveTable
            objectiveTable(code) = objective
        End SyncLock
    End Sub

    ''' <summary>Enters (or replaces) the two-variable integrand used for code.</summary>
    Public Sub RegisterBivariate(ByVal code As Integer, ByVal integrand As BivariateFunction)
        SyncLock bivariateTable
            bivariateTable(code) = integrand
        End SyncLock
    End Sub

    ''' <summary>True when an objective is entered for code.</summary>
    Public Function HasObjective(ByVal code As Integer) As Boolean
        SyncLock objectiveTable
            Return objectiveTable.ContainsKey(code)
        End SyncLock
    End Function

    ''' <summary>
    ''' Value of the objective code at x. The solvers below call only this, so it is the one place
    ''' where a code is turned into a formula.
    ''' </summary>
    Public Function EvaluateObjective(ByVal code As Integer, ByVal x As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object) As Double
        Dim objective As ObjectiveFunction = Nothing
        SyncLock objectiveTable
            objectiveTable.TryGetValue(code, objective)
        End SyncLock
        If objective Is Nothing Then
            Throw New NotImplementedException("NumericalMethods: no objective is defined for code " & code.ToString() & ".")
        End If
        Return objective(x, params, aux, owner)
    End Function

    Private Function EvaluateBivariate(ByVal code As Integer, ByVal x As Double, ByVal y As Double, ByVal params() As Double) As Double
        Dim integrand As BivariateFunction = Nothing
        SyncLock bivariateTable
            bivariateTable.TryGetValue(code, integrand)
        End SyncLock
        If integrand Is Nothing Then
            Throw New NotImplementedException("NumericalMethods: no two-variable integrand is defined for code " & code.ToString() & ".")
        End If
        Return integrand(x, y, params)
    End Function

#Region "Root searches"

    ''' <summary>
    ''' Root of objective code. mode 0: a real root in [lower, upper] to within tolerance (Brent's
    ''' method); when the ends do not bracket a sign change the interval is widened outward
    ''' (up to MaxBracketSteps times) before giving up. mode 1: the smallest whole number n >= lower
    ''' with objective(n) >= 0 (a sample-size search; the objective is taken to rise with n),
    ''' searched from lower by doubling (upper is the first trial step end) and then by bisection.
    ''' Returns ConstantKeyValue(9) when no root is found.
    ''' </summary>
    Public Function SearchRoot(ByVal code As Integer, ByVal mode As Integer, ByVal lower As Double, ByVal upper As Double, ByVal tolerance As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object) As Double
        If mode = 1 Then
            Return SearchWholeNumber(code, lower, upper, params, aux, owner)
        End If
        Return BrentRoot(code, lower, upper, tolerance, params, aux, owner, True)
    End Function

    ''' <summary>Same search as SearchRoot, for callers that have bracketed the root themselves.</summary>
    Public Function FindRoot(ByVal code As Integer, ByVal mode As Integer, ByVal lower As Double, ByVal upper As Double, ByVal tolerance As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object) As Double
        Return SearchRoot(code, mode, lower, upper, tolerance, params, aux, owner)
    End Function

    ''' <summary>Same search as SearchRoot.</summary>
    Public Function FindZero(ByVal code As Integer, ByVal mode As Integer, ByVal lower As Double, ByVal upper As Double, ByVal tolerance As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object) As Double
        Return SearchRoot(code, mode, lower, upper, tolerance, params, aux, owner)
    End Function

    ''' <summary>
    ''' Sample-size search: mode 1 (whole numbers from start) as in SearchRoot; any other mode a real
    ''' root in [start, upper].
    ''' </summary>
    Public Function FindSampleSize(ByVal code As Integer, ByVal mode As Integer, ByVal start As Double, ByVal upper As Double, ByVal tolerance As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object) As Double
        Return SearchRoot(code, mode, start, upper, tolerance, params, aux, owner)
    End Function

    ''' <summary>
    ''' Walks the ascending trial points points(1..count) and returns in lower and upper the first
    ''' neighbouring pair over which objective code changes sign. When no pair does, lower and
    ''' upper are the first and last points (SearchRoot then widens the interval itself).
    ''' </summary>
    Public Sub FindBracketEnds(ByVal code As Integer, ByVal count As Integer, ByRef points() As Double, ByRef lower As Double, ByRef upper As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object)
        Dim i As Integer
        Dim last As Integer = Math.Min(count, points.Length - 1)
        If last < 1 Then Exit Sub
        lower = points(1)
        upper = points(last)
        Dim previous As Double = EvaluateObjective(code, points(1), params, aux, owner)
        If previous = 0.0 Then
            upper = points(1)
            Exit Sub
        End If
        For i = 2 To last
            Dim current As Double = EvaluateObjective(code, points(i), params, aux, owner)
            If Math.Sign(current) <> Math.Sign(previous) Then
                lower = points(i - 1)
                upper = points(i)
                Exit Sub
            End If
            previous = current
        Next i
    End Sub

    ''' <summary>
    ''' flag 0: the zero of objective code in [lower, upper] (Brent's method, to tolerance, at most
    ''' maxIter steps). Any other flag: the point of [lower, upper] that minimises the objective
    ''' (Brent's parabolic minimiser). Returns ConstantKeyValue(9) when the ends do not bracket a
    ''' zero.
    ''' </summary>
    Public Function BrentMinimize(ByVal code As Integer, ByVal flag As Integer, ByVal lower As Double, ByVal upper As Double, ByVal tolerance As Double, ByRef params() As Double, ByVal maxIter As Integer) As Double
        Dim aux As Integer = maxIter
        If flag <> 0 Then Return BrentArgMin(code, lower, upper, tolerance, params, aux, maxIter)
        Return BrentRoot(code, lower, upper, tolerance, params, aux, Nothing, False, maxIter)
    End Function

    ''' <summary>Brent's zero finder (Brent 1973, "zero").</summary>
    Private Function BrentRoot(ByVal code As Integer, ByVal lower As Double, ByVal upper As Double, ByVal tolerance As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object, ByVal widen As Boolean, Optional ByVal maxIter As Integer = DefaultIterations) As Double
        Dim a As Double = lower
        Dim b As Double = upper
        If a > b Then
            Dim t As Double = a : a = b : b = t
        End If
        Dim fa As Double = EvaluateObjective(code, a, params, aux, owner)
        Dim fb As Double = EvaluateObjective(code, b, params, aux, owner)
        If Double.IsNaN(fa) OrElse Double.IsNaN(fb) Then Return ConstantTable2.ConstantKeyValue(9)
        If fa = 0.0 Then Return a
        If fb = 0.0 Then Return b
        If Math.Sign(fa) = Math.Sign(fb) Then
            If Not widen Then Return ConstantTable2.ConstantKeyValue(9)
            Dim k As Integer
            Dim found As Boolean = False
            For k = 1 To MaxBracketSteps
                Dim width As Double = b - a
                If width <= 0.0 Then width = Math.Max(Math.Abs(a), 1.0)
                If Math.Abs(fa) < Math.Abs(fb) Then
                    a -= 0.6 * width
                    fa = EvaluateObjective(code, a, params, aux, owner)
                Else
                    b += 0.6 * width
                    fb = EvaluateObjective(code, b, params, aux, owner)
                End If
                If Double.IsNaN(fa) OrElse Double.IsNaN(fb) Then Return ConstantTable2.ConstantKeyValue(9)
                If Math.Sign(fa) <> Math.Sign(fb) Then
                    found = True
                    Exit For
                End If
            Next k
            If Not found Then Return ConstantTable2.ConstantKeyValue(9)
            If fa = 0.0 Then Return a
            If fb = 0.0 Then Return b
        End If

        Dim c As Double = a, fc As Double = fa
        Dim d As Double = b - a, e As Double = d
        Dim iter As Integer
        Dim tol As Double = Math.Abs(tolerance)
        If maxIter <= 0 Then maxIter = DefaultIterations
        For iter = 1 To maxIter
            If Math.Sign(fb) = Math.Sign(fc) Then
                c = a : fc = fa
                d = b - a : e = d
            End If
            If Math.Abs(fc) < Math.Abs(fb) Then
                a = b : b = c : c = a
                fa = fb : fb = fc : fc = fa
            End If
            Dim tol1 As Double = 2.0 * 2.2204460492503131E-16 * Math.Abs(b) + 0.5 * tol
            Dim xm As Double = 0.5 * (c - b)
            If Math.Abs(xm) <= tol1 OrElse fb = 0.0 Then Return b
            If Math.Abs(e) >= tol1 AndAlso Math.Abs(fa) > Math.Abs(fb) Then
                Dim p, q, r As Double
                Dim s As Double = fb / fa
                If a = c Then
                    p = 2.0 * xm * s
                    q = 1.0 - s
                Else
                    q = fa / fc
                    r = fb / fc
                    p = s * (2.0 * xm * q * (q - r) - (b - a) * (r - 1.0))
                    q = (q - 1.0) * (r - 1.0) * (s - 1.0)
                End If
                If p > 0.0 Then q = -q
                p = Math.Abs(p)
                If 2.0 * p < Math.Min(3.0 * xm * q - Math.Abs(tol1 * q), Math.Abs(e * q)) Then
                    e = d
                    d = p / q
                Else
                    d = xm : e = d
                End If
            Else
                d = xm : e = d
            End If
            a = b : fa = fb
            If Math.Abs(d) > tol1 Then
                b += d
            Else
                b += If(xm > 0.0, tol1, -tol1)
            End If
            fb = EvaluateObjective(code, b, params, aux, owner)
        Next iter
        Return b
    End Function

    ''' <summary>Brent's minimiser (golden section with parabolic steps).</summary>
    Private Function BrentArgMin(ByVal code As Integer, ByVal lower As Double, ByVal upper As Double, ByVal tolerance As Double, ByRef params() As Double, ByRef aux As Integer, ByVal maxIter As Integer) As Double
        Const Golden As Double = 0.3819660112501051
        Dim a As Double = Math.Min(lower, upper)
        Dim b As Double = Math.Max(lower, upper)
        Dim x As Double = a + Golden * (b - a)
        Dim w As Double = x, v As Double = x
        Dim fx As Double = EvaluateObjective(code, x, params, aux, Nothing)
        Dim fw As Double = fx, fv As Double = fx
        Dim d As Double = 0.0, e As Double = 0.0
        Dim iter As Integer
        If maxIter <= 0 Then maxIter = DefaultIterations
        Dim tol As Double = Math.Max(Math.Abs(tolerance), 1.0E-12)
        For iter = 1 To maxIter
            Dim xm As Double = 0.5 * (a + b)
            Dim tol1 As Double = tol * Math.Abs(x) + 1.0E-12
            Dim tol2 As Double = 2.0 * tol1
            If Math.Abs(x - xm) <= tol2 - 0.5 * (b - a) Then Exit For
            Dim useGolden As Boolean = True
            If Math.Abs(e) > tol1 Then
                Dim r As Double = (x - w) * (fx - fv)
                Dim q As Double = (x - v) * (fx - fw)
                Dim p As Double = (x - v) * q - (x - w) * r
                q = 2.0 * (q - r)
                If q > 0.0 Then p = -p
                q = Math.Abs(q)
                Dim etemp As Double = e
                e = d
                If Not (Math.Abs(p) >= Math.Abs(0.5 * q * etemp) OrElse p <= q * (a - x) OrElse p >= q * (b - x)) Then
                    d = p / q
                    Dim u0 As Double = x + d
                    If u0 - a < tol2 OrElse b - u0 < tol2 Then d = If(xm - x >= 0.0, tol1, -tol1)
                    useGolden = False
                End If
            End If
            If useGolden Then
                e = If(x >= xm, a - x, b - x)
                d = Golden * e
            End If
            Dim u As Double = If(Math.Abs(d) >= tol1, x + d, x + If(d >= 0.0, tol1, -tol1))
            Dim fu As Double = EvaluateObjective(code, u, params, aux, Nothing)
            If fu <= fx Then
                If u >= x Then a = x Else b = x
                v = w : fv = fw
                w = x : fw = fx
                x = u : fx = fu
            Else
                If u < x Then a = u Else b = u
                If fu <= fw OrElse w = x Then
                    v = w : fv = fw
                    w = u : fw = fu
                ElseIf fu <= fv OrElse v = x OrElse v = w Then
                    v = u : fv = fu
                End If
            End If
        Next iter
        Return x
    End Function

    ''' <summary>
    ''' Smallest whole n >= start with objective(n) >= 0, for an objective that rises with n.
    ''' step is the first trial end above start; the trial end doubles until the objective is
    ''' reached, at most up to GlobalState.SampleSizeCeiling when that is set, then the gap is halved.
    ''' </summary>
    Private Function SearchWholeNumber(ByVal code As Integer, ByVal start As Double, ByVal stepEnd As Double, ByRef params() As Double, ByRef aux As Integer, ByVal owner As Object) As Double
        Dim low As Double = Math.Ceiling(start)
        Dim value As Double = EvaluateObjective(code, low, params, aux, owner)
        If value >= 0.0 Then Return low
        Dim ceiling As Double = 1.0E+9
        Try
            If GlobalState.SampleSizeCeiling > low Then ceiling = GlobalState.SampleSizeCeiling
        Catch
        End Try
        Dim high As Double = Math.Ceiling(stepEnd)
        If high <= low Then high = low + Math.Max(1.0, Math.Abs(low))
        If high > ceiling Then high = ceiling
        Dim k As Integer
        Dim found As Boolean = False
        For k = 1 To MaxBracketSteps
            value = EvaluateObjective(code, high, params, aux, owner)
            If value >= 0.0 Then
                found = True
                Exit For
            End If
            If high >= ceiling Then Exit For
            low = high
            high = Math.Min(ceiling, Math.Ceiling(high + (high - Math.Ceiling(start)) + 1.0))
        Next k
        If Not found Then Return ConstantTable2.ConstantKeyValue(9)
        Do While high - low > 1.0
            Dim middle As Double = Math.Floor((low + high) / 2.0)
            value = EvaluateObjective(code, middle, params, aux, owner)
            If value >= 0.0 Then high = middle Else low = middle
        Loop
        ' Leave the objective's side effects (slots written back) at the solution.
        EvaluateObjective(code, high, params, aux, owner)
        Return high
    End Function

#End Region

#Region "Integrals"

    ''' <summary>
    ''' Integral over [lower, upper] of objective code (as a function of its first argument) to
    ''' relative accuracy tolerance, by adaptive Simpson's rule with at most depth halvings
    ''' (depth 0 or less: 50).
    ''' </summary>
    Public Function ComputeIntegral(ByVal code As Integer, ByVal mode As Integer, ByVal lower As Double, ByVal upper As Double, ByVal tolerance As Double, ByRef params() As Double, ByRef depth As Integer, ByVal owner As Object) As Double
        Dim p() As Double = params
        Dim extra As Integer = depth
        Dim f As Func(Of Double, Double) = Function(t As Double) EvaluateObjective(code, t, p, extra, owner)
        Dim levels As Integer = If(depth > 0, Math.Min(depth, 50), 50)
        Return AdaptiveSimpson(f, lower, upper, If(tolerance > 0.0, tolerance, 1.0E-10), levels)
    End Function

    ''' <summary>
    ''' Integral over [lower, upper] of integrand code of one variable t with the seven parameters
    ''' p1..p7, which the integrand receives as slots 1..7 of its parameter vector (accrual and
    ''' follow-up times, hazards, shapes and fractions in the survival callers). Returned as Object
    ''' for the callers' CDbl.
    ''' </summary>
    Public Function IntegrateDistribution(ByVal code As Integer, ByVal lower As Double, ByVal upper As Double, ByVal p1 As Double, ByVal p2 As Double, ByVal p3 As Double, ByVal p4 As Double, ByVal p5 As Double, ByVal p6 As Double, ByVal p7 As Double) As Object
        Dim p() As Double = {0.0, p1, p2, p3, p4, p5, p6, p7}
        Dim aux As Integer = 0
        Dim f As Func(Of Double, Double) = Function(t As Double) EvaluateObjective(code, t, p, aux, Nothing)
        Return AdaptiveSimpson(f, lower, upper, 1.0E-10, 50)
    End Function

    ''' <summary>
    ''' Double integral over [lowerX, upperX] x [lowerY, upperY] of the two-variable integrand code
    ''' with parameters p1..p7 in slots 1..7 (adaptive Simpson in each direction). Returned as
    ''' Object for the callers' CDbl.
    ''' </summary>
    Public Function IntegrateBivariate(ByVal code As Integer, ByVal lowerX As Double, ByVal upperX As Double, ByVal lowerY As Double, ByVal upperY As Double, ByVal p1 As Double, ByVal p2 As Double, ByVal p3 As Double, ByVal p4 As Double, ByVal p5 As Double, ByVal p6 As Double, ByVal p7 As Double) As Object
        Dim p() As Double = {0.0, p1, p2, p3, p4, p5, p6, p7}
        Dim outer As Func(Of Double, Double) =
            Function(x As Double)
                Dim inner As Func(Of Double, Double) = Function(y As Double) EvaluateBivariate(code, x, y, p)
                Return AdaptiveSimpson(inner, lowerY, upperY, 1.0E-9, 30)
            End Function
        Return AdaptiveSimpson(outer, lowerX, upperX, 1.0E-8, 30)
    End Function

    ''' <summary>
    ''' Adaptive Simpson's rule on [a, b]; the interval is first cut into 16 panels so that narrow
    ''' features are not missed, then each panel is refined until the Richardson estimate of its
    ''' error is below its share of tolerance (relative to the size of the integral).
    ''' </summary>
    Friend Function AdaptiveSimpson(ByVal f As Func(Of Double, Double), ByVal a As Double, ByVal b As Double, ByVal tolerance As Double, ByVal maxDepth As Integer) As Double
        If a = b Then Return 0.0
        Dim sign As Double = 1.0
        If a > b Then
            Dim t As Double = a : a = b : b = t
            sign = -1.0
        End If
        Const Panels As Integer = 16
        Dim h As Double = (b - a) / Panels
        Dim total As Double = 0.0
        Dim i As Integer
        Dim coarse As Double = 0.0
        Dim fx(2 * Panels) As Double
        For i = 0 To 2 * Panels
            fx(i) = f(a + i * h / 2.0)
        Next i
        For i = 0 To Panels - 1
            coarse += h / 6.0 * (fx(2 * i) + 4.0 * fx(2 * i + 1) + fx(2 * i + 2))
        Next i
        Dim scale As Double = Math.Max(Math.Abs(coarse), 1.0E-300)
        For i = 0 To Panels - 1
            Dim x0 As Double = a + i * h
            Dim x2 As Double = x0 + h
            Dim whole As Double = h / 6.0 * (fx(2 * i) + 4.0 * fx(2 * i + 1) + fx(2 * i + 2))
            total += SimpsonStep(f, x0, x2, fx(2 * i), fx(2 * i + 1), fx(2 * i + 2), whole, tolerance * scale / Panels, maxDepth)
        Next i
        Return sign * total
    End Function

    Private Function SimpsonStep(ByVal f As Func(Of Double, Double), ByVal a As Double, ByVal b As Double, ByVal fa As Double, ByVal fm As Double, ByVal fb As Double, ByVal whole As Double, ByVal tolerance As Double, ByVal depth As Integer) As Double
        Dim m As Double = 0.5 * (a + b)
        Dim lm As Double = 0.5 * (a + m)
        Dim rm As Double = 0.5 * (m + b)
        Dim flm As Double = f(lm)
        Dim frm As Double = f(rm)
        Dim left As Double = (m - a) / 6.0 * (fa + 4.0 * flm + fm)
        Dim right As Double = (b - m) / 6.0 * (fm + 4.0 * frm + fb)
        Dim delta As Double = left + right - whole
        If depth <= 0 OrElse Math.Abs(delta) <= 15.0 * tolerance OrElse Double.IsNaN(delta) Then
            Return left + right + delta / 15.0
        End If
        Return SimpsonStep(f, a, m, fa, flm, fm, left, tolerance / 2.0, depth - 1) + SimpsonStep(f, m, b, fm, frm, fb, right, tolerance / 2.0, depth - 1)
    End Function

    ''' <summary>
    ''' Standard normal cumulative probability to about 1e-15: the power series
    ''' Phi(x) = 1/2 + phi(x) (x + x^3/3 + x^5/(3*5) + ...) for |x| below 3, otherwise the
    ''' continued fraction of the Mills ratio for the tail.
    ''' </summary>
    Friend Function NormalCdf(ByVal x As Double) As Double
        If Double.IsNaN(x) Then Return Double.NaN
        If x > 40.0 Then Return 1.0
        If x < -40.0 Then Return 0.0
        Dim density As Double = Math.Exp(-0.5 * x * x) / 2.5066282746310002
        If Math.Abs(x) < 3.0 Then
            Dim term As Double = x
            Dim sum As Double = x
            Dim k As Integer = 1
            Do
                term *= x * x / (2 * k + 1)
                sum += term
                k += 1
            Loop While Math.Abs(term) > 1.0E-17 * Math.Abs(sum) AndAlso k < 500
            Return 0.5 + density * sum
        End If
        ' Tail: Q(z) = phi(z) / (z + 1/(z + 2/(z + 3/(z + ...)))), evaluated from the back.
        Dim z As Double = Math.Abs(x)
        Dim fraction As Double = z
        Dim n As Integer
        For n = 120 To 1 Step -1
            fraction = z + n / fraction
        Next n
        Dim tail As Double = density / fraction
        Return If(x > 0.0, 1.0 - tail, tail)
    End Function

#End Region

#Region "Tables"

    ''' <summary>
    ''' Makes GlobalState.SampleValuesB hold log(k!) for k = 0..count (it only grows), so the
    ''' multinomial sums can take log factorials by index.
    ''' </summary>
    Public Sub ExtendLogTable(ByVal count As Integer)
        If count < 0 Then count = 0
        Dim table() As Double = GlobalState.SampleValuesB
        Dim have As Integer = If(table Is Nothing, -1, table.Length - 1)
        If have >= count Then Exit Sub
        ReDim Preserve table(count)
        Dim k As Integer
        If have < 0 Then
            table(0) = 0.0
            have = 0
        End If
        For k = have + 1 To count
            table(k) = table(k - 1) + Math.Log(k)
        Next k
        GlobalState.SampleValuesB = table
    End Sub

#End Region

End Module
