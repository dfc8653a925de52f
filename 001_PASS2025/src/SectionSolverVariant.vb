''' <summary>
''' Derives the missing variance terms of a simple linear regression from one row of Answers and
''' computes power for a test on the slope. LoadInputs fills a ConfidenceInputs record from the row
''' and places the supplied value according to B.InputType. ComputeSlopePower completes the Y,
''' residual and R-squared triple and writes the derived values to that row. It then sets Power_Calc
''' and Beta_Calc from a Student t quantile and a noncentral t CDF. The record passes state between
''' the two methods, so LoadInputs runs first, and the caller provides A.Row.
''' </summary>
Module SectionSolverVariant

    ''' <summary>
    ''' When an input cannot yield a positive residual term, the record or row gets the
    ''' ConstantKeyValue(9) marker and power is not computed.
    ''' </summary>
    Private Sub ComputeSlopePower(ByRef A As PassStructures.ConfidenceInputs, ByRef Answers(,) As Double, ByRef B As PassStructures.EquivalenceInputSet)
        'Solve for the standard deviations and R-squared, then compute power
        Dim Prob As Double = 0, Crit As Double = 0, Crit_Low As Double = 0, Crit_High As Double = 0
        ' Deg_Free comes from the already clamped A.N and is reused by the quantile lookup and
        ' every CDF call below.
        Dim Deg_Free As Double = A.N - ConstantTable2.ConstantKeyValue(8)
        Dim T_Crit, SE As Double
        Dim NonCent As Double
        Dim T_One, T_Other, T_High, T_Low, Cdf_Low, Cdf_High As Double

        Select Case B.InputType
            Case 0
                ' Worked case: StDev_Y 10, Slope_Alt 3, StDev_X 2 gives a residual variance of 100
                ' - 36 = 64. Sqrt then stores 8 only after the guard passes.
                A.StDev_Resid = A.StDev_Y * A.StDev_Y - A.Slope_Alt * A.Slope_Alt * A.StDev_X * A.StDev_X
                If A.StDev_Resid > ConstantTable2.ConstantKeyValue(5) And A.StDev_Y > ConstantTable2.ConstantKeyValue(5) Then
                    A.RSquared = System.Math.Pow(A.Slope_Alt * A.StDev_X / A.StDev_Y, ConstantTable2.ConstantKeyValue(8))
                    A.StDev_Resid = System.Math.Sqrt(A.StDev_Resid)
                    'Enter values in Answer Matrix
                    Answers(ConstantTable2.ConstantHashValue(4), A.Row) = A.RSquared
                    Answers(ConstantTable2.ConstantHashValue(25), A.Row) = A.StDev_Resid
                Else
                    ' Every field and both columns get the marker so later steps and the row see a
                    ' consistent failure.
                    A.StDev_Resid = ConstantTable2.ConstantKeyValue(9)
                    A.RSquared = ConstantTable2.ConstantKeyValue(9)
                    A.Power_Calc = ConstantTable2.ConstantKeyValue(9)
                    A.Beta_Calc = ConstantTable2.ConstantKeyValue(9)
                    Answers(ConstantTable2.ConstantHashValue(4), A.Row) = A.RSquared
                    Answers(ConstantTable2.ConstantHashValue(25), A.Row) = A.StDev_Resid
                    Exit Sub
                End If
            Case 1
                If A.RSquared > ConstantTable2.ConstantKeyValue(5) Then
                    ' This follows from R-squared = slope term / total, so the residual is the
                    ' slope term times the square root of (ConstantKeyValue(0)/R-squared -
                    ' ConstantKeyValue(0)).
                    A.StDev_Resid = A.Slope_Alt * A.StDev_X * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / A.RSquared - ConstantTable2.ConstantKeyValue(0))
                    A.StDev_Y = A.StDev_Resid * A.StDev_Resid + System.Math.Pow(A.Slope_Alt * A.StDev_X, ConstantTable2.ConstantKeyValue(8))
                    A.StDev_Y = System.Math.Sqrt(A.StDev_Y)
                    'Enter values in Answer Matrix
                    Answers(ConstantTable2.ConstantHashValue(25), A.Row) = A.StDev_Resid
                    Answers(ConstantTable2.ConstantHashValue(24), A.Row) = A.StDev_Y
                Else
                    A.StDev_Resid = ConstantTable2.ConstantKeyValue(9)
                    A.StDev_Y = ConstantTable2.ConstantKeyValue(9)
                    Answers(ConstantTable2.ConstantHashValue(25), A.Row) = A.StDev_Resid
                    Answers(ConstantTable2.ConstantHashValue(24), A.Row) = A.StDev_Y
                    Exit Sub
                End If
            Case 2
                If A.StDev_Resid > ConstantTable2.ConstantKeyValue(5) Then
                    A.StDev_Y = A.StDev_Resid * A.StDev_Resid + System.Math.Pow(A.Slope_Alt * A.StDev_X, ConstantTable2.ConstantKeyValue(8))
                    ' StDev_Y still holds the total variance here. Taking the square root before
                    ' this line would change R-squared.
                    A.RSquared = ConstantTable2.ConstantKeyValue(0) - A.StDev_Resid * A.StDev_Resid / A.StDev_Y
                    A.StDev_Y = System.Math.Sqrt(A.StDev_Y)
                    'Enter values in Answer Matrix
                    Answers(ConstantTable2.ConstantHashValue(4), A.Row) = A.RSquared
                    Answers(ConstantTable2.ConstantHashValue(24), A.Row) = A.StDev_Y
                Else
                    ' Only the row columns receive the marker on this path, and the record's power
                    ' fields are not touched.
                    Answers(ConstantTable2.ConstantHashValue(4), A.Row) = ConstantTable2.ConstantKeyValue(9)
                    Answers(ConstantTable2.ConstantHashValue(24), A.Row) = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
        End Select

        If A.StDev_Resid > ConstantTable2.ConstantKeyValue(5) Then
            ' Offsetting B.Sides by ConstantHashValue(1) maps it to three cases: lower tail, upper
            ' tail, or both tails sharing Alpha. Other values leave Prob at 0.
            Select Case B.Sides - ConstantTable2.ConstantHashValue(1)
                Case 0
                    Prob = A.Alpha
                Case 1
                    Prob = ConstantTable2.ConstantKeyValue(0) - A.Alpha
                Case 2
                    Prob = A.Alpha / ConstantTable2.ConstantKeyValue(8)
            End Select
            T_Crit = ApproximationMath.StudentTQuantile(Prob, Deg_Free)
            ' Example: residual 8 and N 25 give SE 1.6.
            SE = A.StDev_Resid / System.Math.Sqrt(A.N)
            If SE > ConstantTable2.ConstantKeyValue(5) Then
                'Get the critical values
                Select Case B.Sides - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        Crit = T_Crit * SE
                    Case 1
                        Crit = T_Crit * SE
                    Case 2
                        Crit_High = T_Crit * SE
                        Crit_Low = -T_Crit * SE
                        ' Ensures the lower bound is the smaller one even if T_Crit is negative.
                        If Crit_Low > Crit_High Then
                            NumericHelpers.SwapDoubleRefs(Crit_Low, Crit_High)
                        End If
                End Select
                ' Example: slopes 3 and 1, StDev_X 2 and SE 1.6 give NonCent 2.5.
                NonCent = (A.Slope_Alt - A.Slope_Null) * A.StDev_X / SE
                Select Case B.Sides - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        ' The shift term and NonCent cancel, so the CDF is evaluated at T_Crit
                        ' with the noncentrality applied.
                        T_One = (Crit - (A.Slope_Alt - A.Slope_Null) * A.StDev_X) / SE + NonCent
                        A.Beta_Calc = ApproximationMath.NoncentralTCdf(T_One, Deg_Free, NonCent)
                        A.Power_Calc = ConstantTable2.ConstantKeyValue(0) - A.Beta_Calc
                    Case 1
                        T_Other = (Crit - (A.Slope_Alt - A.Slope_Null) * A.StDev_X) / SE + NonCent
                        ' For this side the CDF value is power directly, the opposite of case 0,
                        ' where it is beta.
                        A.Power_Calc = ApproximationMath.NoncentralTCdf(T_Other, Deg_Free, NonCent)
                        A.Beta_Calc = ConstantTable2.ConstantKeyValue(0) - A.Power_Calc
                    Case 2
                        T_High = (Crit_High - (A.Slope_Alt - A.Slope_Null) * A.StDev_X) / SE + NonCent
                        T_Low = (Crit_Low - (A.Slope_Alt - A.Slope_Null) * A.StDev_X) / SE + NonCent
                        ' Ensures Cdf_High is taken at the larger point so the beta difference is
                        ' not negative.
                        If T_High < T_Low Then
                            NumericHelpers.SwapDoubleRefs(T_High, T_Low)
                        End If
                        Cdf_Low = ApproximationMath.NoncentralTCdf(T_Low, Deg_Free, NonCent)
                        Cdf_High = ApproximationMath.NoncentralTCdf(T_High, Deg_Free, NonCent)
                        ' Beta is the difference of the two returned values, and Power is its
                        ' complement.
                        A.Beta_Calc = Cdf_High - Cdf_Low
                        A.Power_Calc = ConstantTable2.ConstantKeyValue(0) - A.Beta_Calc
                End Select
            Else
                A.Power_Calc = ConstantTable2.ConstantKeyValue(9)
                A.Beta_Calc = ConstantTable2.ConstantKeyValue(9)
            End If
        Else
            A.Power_Calc = ConstantTable2.ConstantKeyValue(9)
            A.Beta_Calc = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' The row index arrives separately and is not stored in A.Row. Status, ErrorCode and both
    ''' results are reset before any reads, and columns 6, 1, 2, 12, 7, 15 and 8 supply the slope,
    ''' X, input, N, Alpha and Power values.
    ''' </summary>
    Private Sub LoadInputs(ByRef Status As Integer, ByRef ErrorCode As Integer, ByRef Row As Integer, ByRef Result1 As Double, ByRef Result2 As Double, ByRef A As PassStructures.ConfidenceInputs, ByRef Answers(,) As Double, ByRef B As PassStructures.EquivalenceInputSet)
        Dim InputType As Integer = 0
        Status = ConstantTable2.ConstantHashValue(0)
        ErrorCode = ConstantTable2.ConstantHashValue(0)
        Result1 = ConstantTable2.ConstantKeyValue(9)
        Result2 = ConstantTable2.ConstantKeyValue(9)
        A.Slope_Null = Answers(ConstantTable2.ConstantHashValue(6), Row)
        A.Slope_Alt = Answers(ConstantTable2.ConstantHashValue(1), Row)
        A.StDev_X = Answers(ConstantTable2.ConstantHashValue(2), Row)
        A.InputValue = Answers(ConstantTable2.ConstantHashValue(12), Row)
        InputType = B.InputType
        ' Only the quantity named by InputType is loaded. ComputeSlopePower derives the other two
        ' from it, and stale record values for those two are overwritten there on success.
        Select Case InputType
            Case 0
                A.StDev_Y = A.InputValue
                Answers(ConstantTable2.ConstantHashValue(24), Row) = A.InputValue
            Case 1
                A.RSquared = A.InputValue
                Answers(ConstantTable2.ConstantHashValue(4), Row) = A.InputValue
            Case 2
                A.StDev_Resid = A.InputValue
                Answers(ConstantTable2.ConstantHashValue(25), Row) = A.InputValue
        End Select
        A.N = Answers(ConstantTable2.ConstantHashValue(7), Row)
        ' N below ConstantKeyValue(0) is raised to it, which bounds what SE and Deg_Free see.
        If A.N < ConstantTable2.ConstantKeyValue(0) Then
            A.N = ConstantTable2.ConstantKeyValue(0)
        End If
        A.Alpha = Answers(ConstantTable2.ConstantHashValue(15), Row)
        A.Power = Answers(ConstantTable2.ConstantHashValue(8), Row)
        A.Beta = ConstantTable2.ConstantKeyValue(0) - A.Power
    End Sub

    ''' <summary>
    ''' Implicit numbering from 0 gives N the value 4, Alpha 5 and Power 6.
    ''' </summary>
    Private Enum StateIndexVariant As Integer
        StateSlot0
        StateSlot1
        StateSlot2
        StateSlot3
        N
        Alpha
        Power
        StateSlot7
        StateSlot8
        StateSlot9
        StateSlot10
    End Enum

End Module
