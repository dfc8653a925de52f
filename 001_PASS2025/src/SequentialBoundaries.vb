''' <summary>
''' Fills the first entries of the sequential boundary arrays. ComputeAlphaSpending stores the first
''' spent alpha, and ComputeBoundaryValues turns Alphab(1) into the first z boundary, so it has to
''' run after Alphab(1) is set.
''' </summary>
Module SequentialBoundaries
    ''' <summary>
    ''' The first entry gets first / second, and a zero second gives Infinity or NaN rather than an
    ''' exception.
    ''' </summary>
    Public Sub ComputeAlphaSpending(ByRef first As Double, ByRef second As Double, ByRef parms As PowerTypes.SequentialParmsType)


        'Divide the first value by the second
        Dim ratio As Double = first / second

        'Redimension the arrays
        ReDim parms.AlphabCum(ConstantTable2.ConstantHashValue(2) - 1)

        ' ReDim without Preserve discards earlier contents, so every entry except index 1 is left
        ' at 0.
        ReDim parms.Alphab(ConstantTable2.ConstantHashValue(2) - 1)

        parms.AlphabCum(1) = ratio

        'Set the "First" Array Value (Alphab(0) = NA)
        parms.Alphab(1) = ratio

    End Sub

    Public Sub ComputeBoundaryValues(ByRef simParms As PowerTypes.PassTSimSeqType, ByRef seqParms As PowerTypes.SequentialParmsType)

        'Dimension variables
        Dim altHypo As Integer

        'Set the parameter ARRAY for the BASE VALUE
        ReDim seqParms.Zb(seqParms.NumLooks)

        ' Each array is rebuilt with indexes 0 to NumLooks and cleared; only Zb(1) is filled here,
        ' so NumLooks must be at least 1.
        ReDim seqParms.ZbL(seqParms.NumLooks)

        ReDim seqParms.ZbU(seqParms.NumLooks)

        ReDim seqParms.ZbActualCL(seqParms.NumLooks)

        ReDim seqParms.PowerInc(seqParms.NumLooks)

        altHypo = simParms.AltHypo

        Select Case altHypo

            Case 1

                seqParms.Zb(1) = ApproximationMath.StandardNormalQuantile(1 - seqParms.Alphab(1))

            ' This branch takes the quantile at Alphab(1) itself, giving a boundary mirrored about
            ' zero from the other branches, for example about -1.96 instead of 1.96 for 0.025.
            Case ConstantTable2.ConstantHashValue(2)

                seqParms.Zb(1) = ApproximationMath.StandardNormalQuantile(seqParms.Alphab(1))

            Case Else

                seqParms.Zb(1) = ApproximationMath.StandardNormalQuantile(1 - seqParms.Alphab(1))

        End Select

    End Sub

End Module
