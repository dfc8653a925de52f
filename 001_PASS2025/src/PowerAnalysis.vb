' Builds, for one chosen missing-data pattern, the per-time arrays PmIndex and Qi and the
' time-by-time matrix Qij held in a GeeQType record. BuildMissingPatternMatrices reads q.InType to
' choose the pattern family and, for types 2 to 6, reads q.ImMm to choose the independent-missing
' fields, the monotone-missing fields, or a weighted blend of the two. It either fills the arrays
' inline or passes the times and the matching fields of q to a Compute helper that fills them.
' Arrays are used from index 1 to numTimes, and because q is passed ByRef every result lands in
' the caller's record.
Partial Module PowerAnalysis

    ''' <summary>
    ''' Integer codes for the quantities a power calculation works with; Unknown is 0, so a variable
    ''' of this type that was never assigned reads as Unknown.
    ''' </summary>
    Private Enum PowerParameter
        Unknown = 0
        Power = 1
        Alpha = 2
        SampleSize = 3
        Correlation = 4
        Threshold = 5
        Variance = 6
        Sigma = 7
        Delta = 8
        Tolerance = 9
        Weight = 10
        Iterations = 11
    End Enum

    ''' <summary>
    ''' Only the linear, step and interpolated branches read times; the constant, list and type 7
    ''' branches ignore it, and an unrecognised InType or ImMm leaves every array in q as it was.
    ''' </summary>
    Private Sub BuildMissingPatternMatrices(ByVal numTimes As Integer, ByRef times() As Double, ByRef q As SampleSizeCalc.GeeQType)
        Dim inType As Integer
        inType = q.InType
        ' Types 0 and 1 are filled inline, types 2 to 6 go to the Compute helpers, and type 7
        ' derives Qi and PmIndex from a Qij the caller already supplied.
        Select Case inType
            Case 0
                ' ReDim without Preserve discards earlier contents; an upper bound of numTimes
                ' gives slots 0 to numTimes, and since the loops start at 1, slot 0 keeps the
                ' default zero.
                ReDim q.Qij(numTimes, numTimes)
                ReDim q.PmIndex(numTimes)
                ReDim q.Qi(numTimes)
                ' ImMm is overwritten with 1 here whatever the caller set, so code that reads
                ' q.ImMm after a type 0 build sees the monotone setting.
                q.ImMm = 1
                For timeRow As Integer = 1 To numTimes
                    ' Every time point receives the same constants, so this pattern does not vary
                    ' over time.
                    q.PmIndex(timeRow) = ConstantTable2.ConstantKeyValue(5)
                    q.Qi(timeRow) = ConstantTable2.ConstantKeyValue(0)
                    For timeCol As Integer = 1 To numTimes
                        q.Qij(timeRow, timeCol) = ConstantTable2.ConstantKeyValue(0)
                    Next timeCol
                Next timeRow
                Return
            Case 1
                ReDim q.Qij(numTimes, numTimes)
                ReDim q.PmIndex(numTimes)
                ReDim q.Qi(numTimes)
                q.ImMm = 1
                For timeRow As Integer = 1 To numTimes
                    ' QValue is stored as PmIndex for each time, and Qi is ConstantKeyValue(0)
                    ' minus QValue divided by that same constant, the inverse of the (K0 − Qi)·K0
                    ' rule used in the other branches.
                    q.PmIndex(timeRow) = q.QValue
                    q.Qi(timeRow) = ConstantTable2.ConstantKeyValue(0) - (q.QValue / ConstantTable2.ConstantKeyValue(0))
                    For timeCol As Integer = 1 To numTimes
                        ' Each cell takes its row's Qi, and since all Qi are equal in this branch
                        ' the whole matrix holds one value.
                        q.Qij(timeRow, timeCol) = q.Qi(timeRow)
                    Next timeCol
                Next timeRow
                Return
            Case 2
                ' ImMm 0 uses the independent-missing fields, 1 the monotone-missing fields, and 2
                ' blends both; any other value returns without touching q.
                Select Case q.ImMm
                    Case 0
                        ' In the single-pattern cases the helper writes straight into q's arrays,
                        ' so whatever those arrays held is replaced by the helper's output.
                        ComputeLinearIndependentMissing(numTimes, times, q.FirstIM,
                             q.LastIM, q.PMi_IM,
                             q.PmIndex, q.Qi, q.Qij)
                        Return
                    Case 1
                        ComputeLinearMonotoneMissing(numTimes, times, q.FirstMM,
                             q.LastMM, q.PMi_MM,
                             q.PmIndex, q.Qi, q.Qij)
                        Return
                    Case 2
                        ' These locals start as Nothing, and the blend below reads qiIm, qiMm,
                        ' qijIm and qijMm up to numTimes, so it relies on both helper calls
                        ' allocating and filling them.
                        Dim pmiIm() As Double, qiIm() As Double, qijIm(,) As Double
                        Dim pmiMm() As Double, qiMm() As Double, qijMm(,) As Double
                        ComputeLinearIndependentMissing(numTimes, times, q.FirstIM,
                             q.LastIM, q.PMi_IM,
                             pmiIm, qiIm, qijIm)
                        ComputeLinearMonotoneMissing(numTimes, times, q.FirstMM,
                             q.LastMM, q.PMi_MM,
                             pmiMm, qiMm, qijMm)

                        ' Qi and PmIndex are reset before the blend loop and Qij after it; the
                        ' order does not matter because the blend reads only the local arrays.
                        ReDim q.Qi(numTimes)
                        ReDim q.PmIndex(numTimes)

                        Dim weightFraction As Double
                        ' With w = Weight / ConstantKeyValue(0), each Qi becomes w·qiIm + (K0 −
                        ' w)·qiMm; for example, Weight 0 gives w = 0 and Qi(t) = K0·qiMm(t), so
                        ' only the monotone result contributes.
                        weightFraction = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For timeIndex As Integer = 1 To numTimes
                            q.Qi(timeIndex) = weightFraction * qiIm(timeIndex) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qiMm(timeIndex)
                            ' PmIndex is rebuilt from the blended Qi by (K0 − Qi)·K0 rather than
                            ' blended from the helpers' own PmIndex outputs, which keeps it
                            ' consistent with Qi.
                            q.PmIndex(timeIndex) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(timeIndex)) * ConstantTable2.ConstantKeyValue(0)
                        Next timeIndex
                        ReDim q.Qij(numTimes, numTimes)
                        For timeRow As Integer = 1 To numTimes
                            For timeCol As Integer = 1 To numTimes
                                ' The same two weights are applied cell by cell, so Qij is blended
                                ' exactly as Qi is.
                                q.Qij(timeRow, timeCol) = weightFraction * qijIm(timeRow, timeCol) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qijMm(timeRow, timeCol)
                            Next timeCol
                        Next timeRow
                        Return
                    Case Else
                        Return
                End Select
            ' Step pattern: the helper takes the CMP and CTm fields with the times, and the ImMm
            ' choice and blend follow the same rules as type 2.
            Case 3
                Select Case q.ImMm
                    Case 0
                        ComputeStepMissing(numTimes, q.CMP_IM, q.CTm_IM,
                                 times, q.PMi_IM, q.PmIndex,
                                 q.Qi, q.Qij)
                        Return
                    Case 1
                        ComputeStepMissing(numTimes, q.CMP_MM, q.CTm_MM,
                                 times, q.PMi_MM, q.PmIndex,
                                 q.Qi, q.Qij)
                        Return
                    Case 2
                        Dim pmiIm() As Double, qiIm() As Double, qijIm(,) As Double
                        Dim pmiMm() As Double, qiMm() As Double, qijMm(,) As Double
                        ComputeStepMissing(numTimes, q.CMP_IM, q.CTm_IM,
                                 times, q.PMi_IM, pmiIm, qiIm, qijIm)
                        ComputeStepMissing(numTimes, q.CMP_MM, q.CTm_MM,
                                 times, q.PMi_MM, pmiMm, qiMm, qijMm)

                        ReDim q.Qi(numTimes)
                        ReDim q.PmIndex(numTimes)

                        Dim weightFraction As Double
                        weightFraction = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For timeIndex As Integer = 1 To numTimes
                            q.Qi(timeIndex) = weightFraction * qiIm(timeIndex) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qiMm(timeIndex)
                            q.PmIndex(timeIndex) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(timeIndex)) * ConstantTable2.ConstantKeyValue(0)
                        Next timeIndex
                        ReDim q.Qij(numTimes, numTimes)
                        For timeRow As Integer = 1 To numTimes
                            For timeCol As Integer = 1 To numTimes
                                q.Qij(timeRow, timeCol) = weightFraction * qijIm(timeRow, timeCol) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qijMm(timeRow, timeCol)
                            Next timeCol
                        Next timeRow
                        Return
                    Case Else
                        Return
                End Select
            ' Interpolated pattern: same inputs as the step pattern, handed to
            ' ComputeInterpolatedMissing, with the same three-way ImMm choice and blend.
            Case 4
                Select Case q.ImMm
                    Case 0
                        ComputeInterpolatedMissing(numTimes, q.CMP_IM, q.CTm_IM,
                                 times, q.PMi_IM, q.PmIndex, q.Qi, q.Qij)
                        Return
                    Case 1
                        ComputeInterpolatedMissing(numTimes, q.CMP_MM, q.CTm_MM,
                                 times, q.PMi_MM, q.PmIndex, q.Qi, q.Qij)
                        Return
                    Case 2
                        Dim pmiIm() As Double, qiIm() As Double, qijIm(,) As Double
                        Dim pmiMm() As Double, qiMm() As Double, qijMm(,) As Double
                        ComputeInterpolatedMissing(numTimes, q.CMP_IM, q.CTm_IM,
                                 times, q.PMi_IM, pmiIm, qiIm, qijIm)
                        ComputeInterpolatedMissing(numTimes, q.CMP_MM, q.CTm_MM,
                                 times, q.PMi_MM, pmiMm, qiMm, qijMm)

                        ReDim q.Qi(numTimes)
                        ReDim q.PmIndex(numTimes)

                        Dim weightFraction As Double
                        weightFraction = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For timeIndex As Integer = 1 To numTimes
                            q.Qi(timeIndex) = weightFraction * qiIm(timeIndex) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qiMm(timeIndex)
                            q.PmIndex(timeIndex) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(timeIndex)) * ConstantTable2.ConstantKeyValue(0)
                        Next timeIndex
                        ReDim q.Qij(numTimes, numTimes)
                        For timeRow As Integer = 1 To numTimes
                            For timeCol As Integer = 1 To numTimes
                                q.Qij(timeRow, timeCol) = weightFraction * qijIm(timeRow, timeCol) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qijMm(timeRow, timeCol)
                            Next timeCol
                        Next timeRow
                        Return
                    Case Else
                        Return
                End Select
            ' List pattern: the helpers work from the NQi lists and PMi fields rather than from
            ' times.
            Case 5
                Select Case q.ImMm
                    Case 0
                        ComputeListIndependentMissing(numTimes, q.NQiIMs, q.PMi_IM,
                             q.PmIndex, q.Qi, q.Qij)
                        Return
                    Case 1
                        ComputeListMonotoneMissing(numTimes, q.NQiMMs, q.PMi_MM,
                             q.PmIndex, q.Qi, q.Qij)
                        Return
                    Case 2
                        Dim pmiIm() As Double, qiIm() As Double, qijIm(,) As Double
                        Dim pmiMm() As Double, qiMm() As Double, qijMm(,) As Double
                        ComputeListIndependentMissing(numTimes, q.NQiIMs, q.PMi_IM,
                             pmiIm, qiIm, qijIm)
                        ComputeListMonotoneMissing(numTimes, q.NQiMMs, q.PMi_MM,
                             pmiMm, qiMm, qijMm)

                        ReDim q.Qi(numTimes)
                        ReDim q.PmIndex(numTimes)

                        Dim weightFraction As Double
                        weightFraction = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For timeIndex As Integer = 1 To numTimes
                            q.Qi(timeIndex) = weightFraction * qiIm(timeIndex) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qiMm(timeIndex)
                            q.PmIndex(timeIndex) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(timeIndex)) * ConstantTable2.ConstantKeyValue(0)
                        Next timeIndex
                        ReDim q.Qij(numTimes, numTimes)
                        For timeRow As Integer = 1 To numTimes
                            For timeCol As Integer = 1 To numTimes
                                q.Qij(timeRow, timeCol) = weightFraction * qijIm(timeRow, timeCol) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qijMm(timeRow, timeCol)
                            Next timeCol
                        Next timeRow
                        Return
                    Case Else
                        Return
                End Select
            ' Type 6 makes exactly the same calls and blend as type 5, so both codes yield
            ' identical arrays for the same q.
            Case 6
                Select Case q.ImMm
                    Case 0
                        ComputeListIndependentMissing(numTimes, q.NQiIMs, q.PMi_IM,
                             q.PmIndex, q.Qi, q.Qij)
                        Return
                    Case 1
                        ComputeListMonotoneMissing(numTimes, q.NQiMMs, q.PMi_MM,
                             q.PmIndex, q.Qi, q.Qij)
                        Return
                    Case 2
                        Dim pmiIm() As Double, qiIm() As Double, qijIm(,) As Double
                        Dim pmiMm() As Double, qiMm() As Double, qijMm(,) As Double
                        ComputeListIndependentMissing(numTimes, q.NQiIMs, q.PMi_IM,
                             pmiIm, qiIm, qijIm)
                        ComputeListMonotoneMissing(numTimes, q.NQiMMs, q.PMi_MM,
                             pmiMm, qiMm, qijMm)

                        ReDim q.Qi(numTimes)
                        ReDim q.PmIndex(numTimes)

                        Dim weightFraction As Double
                        weightFraction = q.Weight / ConstantTable2.ConstantKeyValue(0)
                        For timeIndex As Integer = 1 To numTimes
                            q.Qi(timeIndex) = weightFraction * qiIm(timeIndex) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qiMm(timeIndex)
                            q.PmIndex(timeIndex) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(timeIndex)) * ConstantTable2.ConstantKeyValue(0)
                        Next timeIndex
                        ReDim q.Qij(numTimes, numTimes)
                        For timeRow As Integer = 1 To numTimes
                            For timeCol As Integer = 1 To numTimes
                                q.Qij(timeRow, timeCol) = weightFraction * qijIm(timeRow, timeCol) + (ConstantTable2.ConstantKeyValue(0) - weightFraction) * qijMm(timeRow, timeCol)
                            Next timeCol
                        Next timeRow
                        Return
                    Case Else
                        Return
                End Select
            ' Qij is not reallocated here, so q.Qij must already hold at least numTimes by
            ' numTimes entries or the diagonal read fails with an index error; Qi takes the
            ' diagonal and PmIndex follows from it.
            Case 7
                ReDim q.Qi(numTimes)
                ReDim q.PmIndex(numTimes)
                For timeIndex As Integer = 1 To numTimes
                    q.Qi(timeIndex) = q.Qij(timeIndex, timeIndex)
                    q.PmIndex(timeIndex) = (ConstantTable2.ConstantKeyValue(0) - q.Qi(timeIndex)) * ConstantTable2.ConstantKeyValue(0)
                Next timeIndex
            ' An unrecognised InType returns with q unchanged.
            Case Else
                Return
        End Select
    End Sub

End Module
