''' <summary>
''' Wraps ApproximationMath quantile functions for two small jobs. FillQuantiles writes one
''' studentized-range value and one normal value into PSMALL, and ComputeDifference writes a
''' chi-square inverse CDF value into PSMTH.
''' </summary>
Module QuantileHelpers
    ''' <summary>
    ''' Only EL values 0 and 1 reach a Case, writing PSMALL(0) and PSMALL(1). When SD is zero or
    ''' equals ConstantHashValue(1), RAWT divides by zero, and VB's / then yields an infinite or NaN
    ''' Double rather than an exception.
    ''' </summary>
    Public Sub FillQuantiles(ByRef TMUC As Double, ByRef SD As Integer, ByRef DBAR As Double, ByRef PSMALL() As Double)

        'COMPUTES TWO PROBABILITIES FOR TMUC WITH SD D.F. IN PSMALL(EL) FOR EL=0,1.

        Dim DELTAT As Double, RAWT As Double, EL As Integer

        For EL = ConstantTable2.ConstantHashValue(0) To ConstantTable2.ConstantHashValue(1) Step ConstantTable2.ConstantHashValue(1)
            Select Case EL
                Case 0
                    DELTAT = DBAR - SD
                    PSMALL(EL) = ApproximationMath.StudentizedRangeQuantile(ConstantTable2.ConstantKeyValue(0) - TMUC, SD, DELTAT)
                Case 1
                    RAWT = TMUC / (SD * (SD - ConstantTable2.ConstantHashValue(1)))
                    PSMALL(EL) = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - RAWT)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Only PSMTH is written. ID = 0 uses D22 − ConstantKeyValue(0) as the second argument, and any
    ''' other ID uses ConstantKeyValue(0).
    ''' </summary>
    Public Sub ComputeDifference(ByRef TMUC As Double, ByRef D22 As Double, ByRef PSMTH As Double, ByRef ID As Integer)

        Dim DELTGT As Double

        If ID = 0 Then
            DELTGT = D22 - ConstantTable2.ConstantKeyValue(0)
        Else
            DELTGT = ConstantTable2.ConstantKeyValue(0)
        End If

        PSMTH = ApproximationMath.ChiSquareInverseCdf(ConstantTable2.ConstantKeyValue(0) - TMUC, DELTGT)
    End Sub

End Module
