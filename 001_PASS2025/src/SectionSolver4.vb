''' <summary>
''' Computes the power of a test on a regression slope for one row of the Answers matrix. LoadInputs
''' copies that row into a ConfidenceInputs record and stores the single supplied value, chosen by
''' B.InputType, as the Y standard deviation, R-squared or residual standard deviation.
''' ComputeSlopePower then derives the other two, writes them back to the same row, and turns a
''' Student t critical value and noncentral t CDFs into Power_Calc and Beta_Calc. LoadInputs must
''' run first because ComputeSlopePower reads the fields it fills. ComputeSlopePower writes to
''' A.Row, which LoadInputs does not set.
''' </summary>
Module SectionSolver4

    ''' <summary>
    ''' Invalid derived values exit early with the ConstantKeyValue(9) marker. The power step needs
    ''' a residual standard deviation and a standard error that both exceed ConstantKeyValue(5).
    ''' </summary>
    Private Sub ComputeSlopePower(ByRef A As PassStructures.ConfidenceInputs, ByRef Answers(,) As Double, ByRef B As PassStructures.EquivalenceInputSet)
        'Solve for the standard deviations and R-squared, then compute power
        Dim Prob As Double = 0, Crit As Double = 0, Crit_Low As Double = 0, Crit_High As Double = 0
        ' Deg_Free is derived once from the clamped N and shared by the critical-value lookup and
        ' every later NoncentralTCdf call.
        Dim Deg_Free As Double = A.N - ConstantTable2.ConstantKeyValue(8)
        Dim T_Crit, SE As Double
        Dim NonCent As Double
        Dim T_One, T_Other, T_High, T_Low, Cdf_Low, Cdf_High As Double

        Select Case B.InputType
            Case 0
                ' StDev_Resid holds a variance here, Y variance minus slope squared times X
                ' variance, and the square root is taken only after the guard. Example: StDev_Y 5,
                ' Slope_Alt 2, StDev_X 1.5 gives 25 - 9 = 16, and Sqrt gives 4.
                A.StDev_Resid = A.StDev_Y * A.StDev_Y - A.Slope_Alt * A.Slope_Alt * A.StDev_X * A.StDev_X
                If A.StDev_Resid > ConstantTable2.ConstantKeyValue(5) And A.StDev_Y > ConstantTable2.ConstantKeyValue(5) Then
                    A.RSquared = System.Math.Pow(A.Slope_Alt * A.StDev_X / A.StDev_Y, ConstantTable2.ConstantKeyValue(8))
                    A.StDev_Resid = System.Math.Sqrt(A.StDev_Resid)
                    'Enter values in Answer Matrix
                    Answers(ConstantTable2.ConstantHashValue(4), A.Row) = A.RSquared
                    Answers(ConstantTable2.ConstantHashValue(25), A.Row) = A.StDev_Resid
                Else
                    ' On failure the marker goes to the record and to the R-squared and residual
                    ' columns, so the row shows no stale values.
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
                    ' The residual standard deviation is scaled from Slope_Alt·StDev_X, so its
                    ' sign follows that product. The next two lines rebuild the Y standard
                    ' deviation from the residual and slope terms.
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
                    ' StDev_Y still holds a variance at this point, so R-squared must be computed
                    ' before the square root on the next line.
                    A.RSquared = ConstantTable2.ConstantKeyValue(0) - A.StDev_Resid * A.StDev_Resid / A.StDev_Y
                    A.StDev_Y = System.Math.Sqrt(A.StDev_Y)
                    'Enter values in Answer Matrix
                    Answers(ConstantTable2.ConstantHashValue(4), A.Row) = A.RSquared
                    Answers(ConstantTable2.ConstantHashValue(24), A.Row) = A.StDev_Y
                Else
                    ' This failure path marks only the R-squared and Y columns. It sets no record
                    ' fields, so Power_Calc and Beta_Calc keep whatever values they had.
                    Answers(ConstantTable2.ConstantHashValue(4), A.Row) = ConstantTable2.ConstantKeyValue(9)
                    Answers(ConstantTable2.ConstantHashValue(24), A.Row) = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
        End Select

        If A.StDev_Resid > ConstantTable2.ConstantKeyValue(5) Then
            ' B.Sides minus ConstantHashValue(1) picks the tail rule. Case 0 uses Alpha, case 1
            ' uses ConstantKeyValue(0) minus Alpha, and case 2 divides Alpha by
            ' ConstantKeyValue(8) for two tails. Any other value leaves Prob at its initial 0.
            Select Case B.Sides - ConstantTable2.ConstantHashValue(1)
                Case 0
                    Prob = A.Alpha
                Case 1
                    Prob = ConstantTable2.ConstantKeyValue(0) - A.Alpha
                Case 2
                    Prob = A.Alpha / ConstantTable2.ConstantKeyValue(8)
            End Select
            T_Crit = ApproximationMath.StudentTQuantile(Prob, Deg_Free)
            ' A.N was clamped in LoadInputs, so the square root never sees an N below
            ' ConstantKeyValue(0). Example: residual 4 and N 16 give SE 1.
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
                        ' The swap keeps Crit_Low at or below Crit_High whatever the sign of
                        ' T_Crit.
                        If Crit_Low > Crit_High Then
                            NumericHelpers.SwapDoubleRefs(Crit_Low, Crit_High)
                        End If
                End Select
                ' Example: Slope_Alt 2, Slope_Null 0, StDev_X 1.5 and SE 1 give NonCent 3.
                NonCent = (A.Slope_Alt - A.Slope_Null) * A.StDev_X / SE
                Select Case B.Sides - ConstantTable2.ConstantHashValue(1)
                    Case 0
                        ' NonCent equals the slope shift divided by SE, so the two terms cancel
                        ' and T_One reduces to Crit/SE, which is T_Crit.
                        T_One = (Crit - (A.Slope_Alt - A.Slope_Null) * A.StDev_X) / SE + NonCent
                        A.Beta_Calc = ApproximationMath.NoncentralTCdf(T_One, Deg_Free, NonCent)
                        A.Power_Calc = ConstantTable2.ConstantKeyValue(0) - A.Beta_Calc
                    Case 1
                        T_Other = (Crit - (A.Slope_Alt - A.Slope_Null) * A.StDev_X) / SE + NonCent
                        ' For this tail the CDF itself is taken as power, and Beta_Calc is its
                        ' difference from ConstantKeyValue(0).
                        A.Power_Calc = ApproximationMath.NoncentralTCdf(T_Other, Deg_Free, NonCent)
                        A.Beta_Calc = ConstantTable2.ConstantKeyValue(0) - A.Power_Calc
                    Case 2
                        T_High = (Crit_High - (A.Slope_Alt - A.Slope_Null) * A.StDev_X) / SE + NonCent
                        T_Low = (Crit_Low - (A.Slope_Alt - A.Slope_Null) * A.StDev_X) / SE + NonCent
                        ' Ordering the bounds keeps Cdf_High - Cdf_Low from going negative.
                        If T_High < T_Low Then
                            NumericHelpers.SwapDoubleRefs(T_High, T_Low)
                        End If
                        Cdf_Low = ApproximationMath.NoncentralTCdf(T_Low, Deg_Free, NonCent)
                        Cdf_High = ApproximationMath.NoncentralTCdf(T_High, Deg_Free, NonCent)
                        ' Beta_Calc is the difference of the two returned values, and Power_Calc
                        ' is its complement.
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
    ''' Resets Status and ErrorCode, and sets both results to the marker before reading the row. The
    ''' supplied value is echoed into the same column that ComputeSlopePower later fills for that
    ''' quantity: 24 for StDev_Y, 4 for RSquared and 25 for StDev_Resid. Record fields not named by
    ''' InputType keep their previous contents.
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
        ' The clamp is the only guard on N. The square root in the standard error and Deg_Free in
        ' ComputeSlopePower both use the clamped value.
        If A.N < ConstantTable2.ConstantKeyValue(0) Then
            A.N = ConstantTable2.ConstantKeyValue(0)
        End If
        A.Alpha = Answers(ConstantTable2.ConstantHashValue(15), Row)
        A.Power = Answers(ConstantTable2.ConstantHashValue(8), Row)
        ' Beta is the target power's difference from ConstantKeyValue(0), kept beside the computed
        ' Beta_Calc.
        A.Beta = ConstantTable2.ConstantKeyValue(0) - A.Power
    End Sub

    ''' <summary>
    ''' Members number from 0 by default, so N is 4, Alpha 5 and Power 6.
    ''' </summary>
    Private Enum StateIndex As Integer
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
