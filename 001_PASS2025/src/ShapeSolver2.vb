''' <summary>
''' Solves for a weight and a sample count for one scenario stored in a column of a two-dimensional
''' results table. LoadCurveState copies that column into a CurveState, and the other methods read
''' and update that structure by reference. SearchWeight sets the weight from the ends of a bracket,
''' asks ComputePivot for the probability that weight implies, and sends each step to the log
''' writer. It stops when the bracket closes or the converged flag is set. ComputeSampleCount turns
''' the weight, curvature and ratio into a rounded-up sample count and then refreshes the pivot,
''' whose formula in ComputePivot runs the same relation backwards.
''' </summary>
Module ShapeSolver2

    'Load the values of column A of the results table into the search state.
    Private Sub LoadCurveState(ByRef A As Integer, _
                               ByRef q As CurveState, _
                               ByRef d(,) As Double)

        q.IsConverged = ConstantTable2.ConstantHashValue(0)
        q.IterationCount = ConstantTable2.ConstantHashValue(0)
        q.InitialRate = d(ConstantTable2.ConstantHashValue(1), A)
        q.Reference = d(ConstantTable2.ConstantHashValue(2), A)
        q.SampleCount = d(ConstantTable2.ConstantHashValue(12), A)

        ' SampleCount is raised to at least ConstantKeyValue(8), so a smaller table entry never
        ' reaches ComputePivot, which takes the square root of SampleCount minus
        ' ConstantKeyValue(0).
        If q.SampleCount < ConstantTable2.ConstantKeyValue(8) Then
            q.SampleCount = ConstantTable2.ConstantKeyValue(8)
        End If

        q.Curvature = d(ConstantTable2.ConstantHashValue(7), A)
        q.Weight = d(ConstantTable2.ConstantHashValue(15), A)
        q.Ratio = d(ConstantTable2.ConstantHashValue(8), A)
        ' Both bounds start at the ConstantKeyValue(9) marker and are handed to the log writer on
        ' every step of SearchWeight.
        q.UpperBound = ConstantTable2.ConstantKeyValue(9)
        q.LowerBound = ConstantTable2.ConstantKeyValue(9)

    End Sub

    'Bisection search for the weight.  Each step is logged to the panel.
    Private Sub SearchWeight(ByRef q As CurveState, _
                             ByRef panelfrm2 As PASS_2025.PanelFrm)

        Dim Lower As Double
        Dim Upper As Double
        Dim HoldW As Double
        Dim MaxIter As Integer
        Dim IterLimit As Double
        Dim Mode As Integer = ConstantTable2.ConstantHashValue(2)

        ' The bracket starts at ConstantKeyValue(5) and ConstantKeyValue(0). If it is empty or
        ' reversed, the search is skipped and the weight gets the ConstantKeyValue(9) marker.
        Lower = ConstantTable2.ConstantKeyValue(5)
        MaxIter = ConstantTable2.ConstantHashValue(158)
        Upper = ConstantTable2.ConstantKeyValue(0)

        If Lower < Upper Then

            q.IterationCount = ConstantTable2.ConstantHashValue(0)

            ' In this method, Lower and Upper are reassigned only by the collapse step below, and
            ' in this module IsConverged is set only in LoadCurveState. So narrowing the bracket
            ' and ending on convergence rest on what WriteSearchLog does with the values passed to
            ' it.
            Do
                q.IterationCount += ConstantTable2.ConstantHashValue(1)

                ' Once the gap is within Epsilon, the bracket is collapsed to a point, so the next
                ' weight uses Upper alone and the exit test sees a zero gap.
                If Math.Abs(Upper - Lower) <= GlobalState.Epsilon Then
                    Lower = Upper
                End If

                ' ComputePivot refreshes Pivot, PrevPivot and Offset for this trial weight before
                ' they are logged.
                q.Weight = (Lower + Upper) / ConstantTable2.ConstantKeyValue(8)
                HoldW = q.Weight

                ComputePivot(q)

                ' IterLimit carries the limit into the log call and is read back afterwards, so
                ' MaxIter may change between steps.
                IterLimit = MaxIter
                LogWriter.WriteSearchLog(q.Reference, q.PrevPivot, q.Offset, Mode, Upper, Lower, HoldW, _
                                         q.IsConverged, q.LowerBound, q.UpperBound, q.IterationCount, _
                                         IterLimit, panelfrm2)
                MaxIter = CInt(IterLimit)

            Loop Until Math.Abs(Lower - Upper) < GlobalState.Epsilon Or q.IsConverged

            ' The limit is compared only after the loop ends; reaching it replaces the weight with
            ' the ConstantKeyValue(9) marker.
            If q.IterationCount >= MaxIter Then
                q.Weight = ConstantTable2.ConstantKeyValue(9)
            End If

        Else
            q.Weight = ConstantTable2.ConstantKeyValue(9)
        End If

    End Sub

    'Calculate N from the weight, curvature and ratio.
    Private Sub ComputeSampleCount(ByRef q As CurveState)

        Dim ZA As Double
        Dim ZB As Double
        Dim T1 As Double
        Dim T2 As Double
        Dim Disc As Double
        Dim Num As Double
        Dim Den As Double
        Dim X As Double
        Dim Prob As Double = (ConstantTable2.ConstantKeyValue(0) - q.InitialRate) / ConstantTable2.ConstantKeyValue(8)

        ZA = -ApproximationMath.StandardNormalQuantile(Prob)

        Prob = ConstantTable2.ConstantKeyValue(0) - q.Reference
        ZB = -ApproximationMath.StandardNormalQuantile(Prob)

        T1 = (ConstantTable2.ConstantKeyValue(0) - q.Ratio) * _
             (ConstantTable2.ConstantKeyValue(0) + (q.Curvature - ConstantTable2.ConstantKeyValue(0)) * q.Ratio)
        T2 = Math.Abs(q.Curvature - ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(8) * q.Ratio - _
                      ConstantTable2.ConstantKeyValue(8) * q.Ratio * q.Curvature)

        X = T1 * ZA
        Disc = X ^ ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(50) * q.Weight * ZA * ZB * T1 * T2
        Num = X + Math.Sqrt(Math.Abs(Disc))

        Den = q.Weight * Math.Sqrt(ConstantTable2.ConstantKeyValue(8) * q.Curvature * (q.Curvature - ConstantTable2.ConstantKeyValue(0)))

        ' Math.Ceiling makes the count a whole number no smaller than the formula's value, e.g.
        ' 57.2 becomes 58.
        q.SampleCount = Math.Ceiling((Num / Den) ^ ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(0))

        ' Pivot is recomputed from the rounded-up count, so it describes the N actually stored
        ' rather than the unrounded solution.
        ComputePivot(q)

    End Sub

    'Calculate the pivot probability for the current weight and N.
    Private Sub ComputePivot(ByRef q As CurveState)

        Dim ZA As Double
        Dim T0 As Double
        Dim T1 As Double
        Dim T2 As Double
        Dim T3 As Double
        Dim Den As Double
        Dim Arg As Double
        ' ZA, T0, T1 and T2 repeat ComputeSampleCount's ZA, T1, X and T2, and T3 matches its Den
        ' apart from the Math.Abs under the root.
        Dim Prob As Double = (ConstantTable2.ConstantKeyValue(0) - q.InitialRate) / ConstantTable2.ConstantKeyValue(8)

        ZA = -ApproximationMath.StandardNormalQuantile(Prob)

        T0 = (ConstantTable2.ConstantKeyValue(0) - q.Ratio) * _
             (ConstantTable2.ConstantKeyValue(0) + (q.Curvature - ConstantTable2.ConstantKeyValue(0)) * q.Ratio)
        T2 = Math.Abs(q.Curvature - ConstantTable2.ConstantKeyValue(8) + ConstantTable2.ConstantKeyValue(8) * q.Ratio - _
                      ConstantTable2.ConstantKeyValue(8) * q.Ratio * q.Curvature)
        T1 = T0 * ZA

        T3 = q.Weight * Math.Sqrt(Math.Abs(ConstantTable2.ConstantKeyValue(8) * q.Curvature * (q.Curvature - ConstantTable2.ConstantKeyValue(0))))

        Den = ConstantTable2.ConstantKeyValue(50) * q.Weight * T1 * T2

        ' Here Pivot gets the ConstantKeyValue(9) marker and the method returns before PrevPivot
        ' and Offset are set, so SearchWeight logs their values from the previous call.
        If Den = ConstantTable2.ConstantKeyValue(5) Then
            q.Pivot = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If

        ' Mirrors ComputeSampleCount solved for its ZB term. T3 times the root of SampleCount
        ' minus ConstantKeyValue(0) stands for Num there, subtracting T1 isolates the square-root
        ' part, and Den is the coefficient of ZB in Disc with ZA folded into T1.
        Arg = ((T3 * Math.Sqrt(q.SampleCount - ConstantTable2.ConstantKeyValue(0)) - T1) ^ ConstantTable2.ConstantKeyValue(8) - T1 * T1) / Den

        q.Pivot = ApproximationMath.StandardNormalCdf(Arg)
        q.PrevPivot = q.Pivot
        q.Offset = ConstantTable2.ConstantKeyValue(0) - q.Pivot

    End Sub

    Private Enum CurveField
        Zero = 0
        One = 1
        Two = 2
        SampleCount = 3
        Curvature = 4
        Weight = 5
        Ratio = 6
    End Enum

    ''' <summary>
    ''' Holds one scenario's inputs plus the solver's working values. Every method here takes it
    ''' ByRef, so their writes reach the caller.
    ''' </summary>
    Private Structure CurveState
        Dim InitialRate As Double
        Dim Reference As Double
        Dim Pivot As Double
        Dim PrevPivot As Double
        Dim Offset As Double
        Dim SampleCount As Double
        Dim Curvature As Double
        Dim Weight As Double
        Dim Ratio As Double
        Dim IsConverged As Integer
        Dim IterationCount As Integer
        Dim UpperBound As Double
        Dim LowerBound As Double
    End Structure

End Module
