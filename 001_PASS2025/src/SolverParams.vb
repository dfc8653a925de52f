''' <summary>
''' Sizes a confidence interval for a Weibull shape parameter under censoring. CI_WeibullShape loads
''' one column of A into the results record. F_Weibull_Shape turns the uncensored fraction into a
''' variance factor C22. Each of the three solver routines recomputes C22 and then solves for one
''' unknown from the other two: CI_WeibullShape1 gives sample size N, CI_WeibullShape2 the
''' half-width, and CI_WeibullShape3 the confidence level. Each solver then refreshes Events from N
''' and the censored proportion.
''' </summary>
Module SolverParams

#Region "Shape 7. Weibull Shape"

    Private Sub CI_WeibullShape(ByVal Counter As Integer, ByRef Results As PowerTypes.CI_WeibullShapeType, ByRef A As Double(,))
        With Results
            .Finish = 0
            .Iter = 0
            .HalfWidth = A(ConstantTable2.ConstantHashValue(1), Counter)
            .CL = A(2, Counter)
            .N = A(3, Counter)
            .PropCensored = A(4, Counter)
            ' Expected events are the uncensored share of N, floored at NUM1 here; the solver
            ' routines recompute Events from N without this floor.
            .Events = .N * (NUM1 - .PropCensored)
            If .Events < NUM1 Then
                .Events = NUM1
            End If
            .Old1 = ConstantTable2.ConstantKeyValue(9)
            .Old2 = ConstantTable2.ConstantKeyValue(9)
        End With
    End Sub

    ''' <summary>
    ''' Returns C22 for an uncensored fraction P as a sum of two exponentials whose coefficients
    ''' change across bands bounded by table thresholds. P at or above NUM1 gets a fixed table
    ''' value.
    ''' </summary>
    Private Function F_Weibull_Shape(ByVal P As Double) As Double
        If P >= NUM1 Then
            F_Weibull_Shape = ConstantTable2.ConstantKeyValue(112)
        ElseIf P < NUM1 AndAlso P > ConstantTable2.ConstantKeyValue(83) Then
            F_Weibull_Shape = ConstantTable2.ConstantKeyValue(113) * Math.Exp(ConstantTable2.ConstantKeyValue(114) * P) + ConstantTable2.ConstantKeyValue(115) * Math.Exp(ConstantTable2.ConstantKeyValue(116) * P)
        ElseIf P <= ConstantTable2.ConstantKeyValue(83) AndAlso P > ConstantTable2.ConstantKeyValue(88) Then
            F_Weibull_Shape = ConstantTable2.ConstantKeyValue(117) * Math.Exp(ConstantTable2.ConstantKeyValue(118) * P) + ConstantTable2.ConstantKeyValue(119) * Math.Exp(ConstantTable2.ConstantKeyValue(120) * P)
        ElseIf P <= ConstantTable2.ConstantKeyValue(88) AndAlso P > ConstantTable2.ConstantKeyValue(97) Then
            F_Weibull_Shape = ConstantTable2.ConstantKeyValue(121) * Math.Exp(ConstantTable2.ConstantKeyValue(122) * P) + ConstantTable2.ConstantKeyValue(123) * Math.Exp(ConstantTable2.ConstantKeyValue(124) * P)
        ElseIf P > NUM0 AndAlso P <= ConstantTable2.ConstantKeyValue(97) Then
            F_Weibull_Shape = ConstantTable2.ConstantKeyValue(125) * Math.Exp(ConstantTable2.ConstantKeyValue(126) * P) + ConstantTable2.ConstantKeyValue(127) * Math.Exp(ConstantTable2.ConstantKeyValue(128) * P)
        Else
            Dim Temp As Double = ConstantTable2.ConstantKeyValue(53)
            F_Weibull_Shape = ConstantTable2.ConstantKeyValue(125) * Math.Exp(ConstantTable2.ConstantKeyValue(126) * Temp) + ConstantTable2.ConstantKeyValue(127) * Math.Exp(ConstantTable2.ConstantKeyValue(128) * Temp)
        End If
    End Function

    Private Sub CI_WeibullShape3(ByRef R As PowerTypes.CI_WeibullShapeType)
        Dim W, Z, X, Y, Temp As Double
        With R
            .C22 = F_Weibull_Shape(NUM1 - .PropCensored)
            ' The full width W is twice the half-width. Z measures how far the relative interval
            ' edge lies from NUM1, scaled by the square root of N.
            W = .HalfWidth * NUM2
            Temp = Math.Sqrt(.C22) * W
            Z = Math.Sqrt(.N) * (Math.Sqrt(Math.Abs(NUM1 + W * W)) - NUM1)
            .CL = ConstantTable2.ConstantKeyValue(9)
            ' When the denominator is zero or negative, CL stays at the table default. Otherwise
            ' the normal tail beyond X is doubled and taken from NUM1 to give a two-sided
            ' confidence level.
            If Temp > NUM0 Then
                X = Z / Temp
                Y = ApproximationMath.StandardNormalCdf(X)
                .CL = NUM1 - (NUM1 - Y) * NUM2
            End If
            .Events = .N * (NUM1 - .PropCensored)
        End With
    End Sub

    Private Sub CI_WeibullShape2(ByRef R As PowerTypes.CI_WeibullShapeType)
        Dim Temp, X, Y, XMX, XPX, W As Double
        With R
            .C22 = F_Weibull_Shape(NUM1 - .PropCensored)
            ' Lower-tail z for (NUM1 - CL)/NUM2; its negation gives the factor for the upper
            ' bound.
            Temp = (NUM1 - .CL) / NUM2
            X = ApproximationMath.StandardNormalQuantile(Temp)
            Y = -X
            XMX = NUM1 + Math.Sqrt(.C22 / .N) * X
            XPX = NUM1 + Math.Sqrt(.C22 / .N) * Y
            ' The half-width is half the distance between the reciprocals of the two bound
            ' factors. If either factor is zero it would be a division by zero, so HalfWidth keeps
            ' the table default instead.
            If XMX <> NUM0 And XPX <> NUM0 Then
                W = Math.Abs(NUM1 / XPX - NUM1 / XMX)
                .HalfWidth = W / NUM2
            Else
                .HalfWidth = ConstantTable2.ConstantKeyValue(9)
            End If
            .Events = .N * (NUM1 - .PropCensored)
        End With
    End Sub

    Private Sub CI_WeibullShape1(ByRef R As PowerTypes.CI_WeibullShapeType)
        Dim A, B As Double
        Dim TolP As Double
        Dim X, D As Double
        With R
            .C22 = F_Weibull_Shape(NUM1 - .PropCensored)
            TolP = (NUM1 - .CL) / NUM2
            B = ApproximationMath.StandardNormalQuantile(TolP)
            D = .HalfWidth * NUM2
            ' N comes from solving the CI_WeibullShape3 relation for the sample size: setting
            ' Z/(sqrt(C22)·W) equal to B and squaring gives A / X.
            A = .C22 * (D * B) ^ NUM2
            X = (Math.Sqrt(Math.Abs(NUM1 + D * D)) - NUM1) ^ NUM2
            .N = ConstantTable2.ConstantKeyValue(9)
            ' When X is not positive, N keeps the table default and Events is left unchanged.
            If X > NUM0 Then
                .N = A / X
                .Events = .N * (NUM1 - .PropCensored)
            End If
        End With
    End Sub

#End Region

    Private Enum ShapeStage As Integer
        Initial = 0
        Reading = 1
        Resolved = 2
        N = 3
        Fitting = 4
        Checking = 5
        Complete = 6
    End Enum

End Module
