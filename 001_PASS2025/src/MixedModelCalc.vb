' Builds the covariance parts of a mixed model that has random components and repeated terms. It
' copies the source model into a fixed model and one model per random component, numbers the
' variance and correlation parameters in one list, and records for each repeated-measures cell how
' its value depends on those parameters, with first and second derivatives. It also assembles the
' residual covariance matrix of a repeated group and packs each subject's design rows, responses
' and group levels. BuildParameterIndex writes PList positions into PListDiag and PListCorr of
' Pool(0), and BuildGroupMatrices reads them back when it fills VDetails through SetDerivativeTerm
' and FillDerivativeMatrix. PrepareModelData stores IRawPos for each grouping variable, and
' BuildSubjectData uses it to read group levels from TMx.Raw. RunTimedFit resets both pools and
' hands the model to one of two ModelEstimation fitting routines.
Option Strict Off
Option Explicit On

Partial Module MixedModelCalc
    ''' <summary>
    ''' Returns -1 (True) when A lies within ConstantKeyValue(15) of the nearest Integer, and 0
    ''' otherwise; A is only read despite ByRef. Under Option Strict Off, assigning the Double to an
    ''' Integer rounds to the nearest value with halves going to the even integer, so 2.5 is
    ''' compared with 2 and 3.5 with 4. A value outside the Integer range raises an
    ''' OverflowException. SafePower uses this test to decide whether an exponent counts as whole.
    ''' </summary>
    Public Function TryRoundToWhole(ByRef A As Double) As Integer
        Dim NA As Integer = A
        If Math.Abs(A - NA) < ConstantTable2.ConstantKeyValue(15) Then
            TryRoundToWhole = -1
        Else
            TryRoundToWhole = 0
        End If
    End Function
    ''' <summary>
    ''' Makes the same nearest-integer test as TryRoundToWhole, but the caller supplies the
    ''' tolerance and the bound is inclusive. Example: A = 3.05 and b = 0.1 give NA = 3 and a gap of
    ''' 0.05, so the result is -1. A = 2.5 rounds to 2, leaving a gap of 0.5, which passes only when
    ''' b is at least 0.5.
    ''' </summary>
    Public Function IsNearWhole(ByRef A As Double, ByVal b As Double) As Integer
        Dim NA As Integer = A
        If Math.Abs(A - NA) <= b Then
            IsNearWhole = -1
        Else
            IsNearWhole = 0
        End If
    End Function
    ''' <summary>
    ''' For each repeated term and each of its groups in pool TPList, gives every pair of repeated
    ''' positions a VDetails cell. Each cell lists the PList parameters that make up that covariance
    ''' entry, with the coefficient, power and current value of each, and FillDerivativeMatrix then
    ''' computes the cell's derivatives. In every handled pattern a diagonal cell uses formula 0
    ''' with one variance parameter in slot 1. An off-diagonal cell uses formula 1 (variance in slot
    ''' 1, correlation in slot ConstantHashValue(12)) when Hetero = 1. Otherwise it uses formula
    ''' ConstantHashValue(2): the row and column variances are raised to ConstantKeyValue(11), and
    ''' the correlation is added.
    ''' </summary>
    Public Sub BuildGroupMatrices(ByRef TPList As Integer, ByRef TMx As MixedModelTypes.MxM_Type)
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim M As Integer
        Dim N As Integer
        Dim Q As Integer
        Dim Lag As Integer
        Dim Lrg As Integer
        Dim Mrg As Integer
        Dim Row As Integer
        Dim Col As Integer
        Dim NR As Integer
        Dim SDi As Double
        Dim SD1 As Double
        Dim SD2 As Double
        Dim Corri As Double
        Dim CorrIdx As Integer
        Dim P As Integer
        Dim GL As Integer
        Dim Cx As Double
        Dim iq As Integer

        ' PListDiag and PListCorr must already hold the PList positions that BuildParameterIndex
        ' assigns, because every SetDerivativeTerm call below stores them as the parameter ids.
        N = TMx.NumRepeated
        For I = 1 To N
            GL = TMx.Pool(TPList).ParmR(I).GroupCount
            For L = 1 To GL
                With TMx.Pool(TPList).ParmR(I).RepeatedGroups(L)
                    ' Each group's dimension is taken from TMx.NTmU, so the groups of every
                    ' repeated term in this pool get the same number of repeated positions.
                    .RepeatedDimension = TMx.NTmU
                    NR = .RepeatedDimension
                    iq = .RepeatedDimension - 1
                    ' Indices run from 0 to NR, but the pattern code below fills only 1..NR; row
                    ' and column 0 keep their freshly allocated contents.
                    ReDim .VDetails(NR, NR)
                    For Row = 0 To NR
                        For Col = 0 To NR
                            ' Parm and DerivativeMatrix end at ConstantHashValue(7) - 1. That
                            ' bound must be at least the highest slot used below (1,
                            ' ConstantHashValue(2) and ConstantHashValue(12)), or
                            ' SetDerivativeTerm and FillDerivativeMatrix index past the arrays.
                            ReDim .VDetails(Row, Col).Parm(ConstantTable2.ConstantHashValue(7) - 1)
                            ReDim .VDetails(Row, Col).DerivativeMatrix(ConstantTable2.ConstantHashValue(7) - 1, ConstantTable2.ConstantHashValue(7) - 1)
                        Next
                    Next
                    ' A Pattern outside 1 to 14 matches no branch, and its cells keep only the
                    ' empty arrays allocated above.
                    Select Case .Pattern
                        Case 1
                            ' With Hetero = 1, one variance (Diag(1), at PList position
                            ' PListDiag(1)) is shared by all NR diagonal cells. Otherwise position
                            ' Lrg uses its own Diag(Lrg) and PListDiag(Lrg), so Diag must hold NR
                            ' values.
                            If .Hetero = 1 Then
                                ' SDi is the variance after TermTestBuilder.ApplyLinkFunction with
                                ' link code ConstantHashValue(2); the cell stores this transformed
                                ' value, not the raw Diag entry.
                                SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                                M = .PListDiag(1)
                                For Lrg = 1 To NR
                                    SetDerivativeTerm(1, 0, M, 1, 1, SDi, .VDetails(Lrg, Lrg))
                                    FillDerivativeMatrix(.VDetails(Lrg, Lrg))
                                Next
                            Else
                                For Lrg = 1 To NR
                                    SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                                    M = .PListDiag(Lrg)
                                    SetDerivativeTerm(1, 0, M, 1, 1, SDi, .VDetails(Lrg, Lrg))
                                    FillDerivativeMatrix(.VDetails(Lrg, Lrg))
                                Next
                            End If
                        ' Pattern 2 applies one correlation, Corr(1), to every off-diagonal cell,
                        ' whatever the distance between the two positions.
                        Case 2
                            If .Hetero = 1 Then
                                SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                                ' Correlations go through the link selected by TMx.CorrPositive,
                                ' while variances always use link code ConstantHashValue(2).
                                Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(1))
                                K = .PListDiag(1)
                                J = .PListCorr(1)
                                For Lrg = 1 To NR
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Lrg, Lrg))
                                    FillDerivativeMatrix(.VDetails(Lrg, Lrg))
                                    ' When Lrg = NR, this inner loop is empty, so the last row
                                    ' adds no off-diagonal cells.
                                    For Mrg = Lrg + 1 To NR
                                        ' The shared variance K enters slot 1 and the correlation
                                        ' J enters slot ConstantHashValue(12), both with power 1.
                                        ' The cell is therefore variance times correlation, under
                                        ' formula 1.
                                        SetDerivativeTerm(1, 1, K, 1, 1, SDi, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), 1, J, 1, 1, Corri, .VDetails(Lrg, Mrg))
                                        FillDerivativeMatrix(.VDetails(Lrg, Mrg))
                                        ' The mirror cell is assigned only after
                                        ' FillDerivativeMatrix has run, so both halves of the
                                        ' matrix carry the computed derivatives.
                                        .VDetails(Mrg, Lrg) = .VDetails(Lrg, Mrg)
                                    Next
                                Next
                            Else
                                For Lrg = 1 To NR
                                    SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                                    K = .PListDiag(Lrg)
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Lrg, Lrg))
                                    FillDerivativeMatrix(.VDetails(Lrg, Lrg))
                                Next
                                ' One correlation serves all pairs, but each off-diagonal cell
                                ' below carries both diagonal parameters, row K and column Q. Each
                                ' has power ConstantKeyValue(11), and the correlation sits in slot
                                ' ConstantHashValue(12).
                                Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(1))
                                J = .PListCorr(1)
                                ' iq = NR - 1 is the outer limit because the last row has no cell
                                ' to its right.
                                For Lrg = 1 To iq
                                    K = .PListDiag(Lrg)
                                    SD1 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                                    For Mrg = Lrg + 1 To NR
                                        Q = .PListDiag(Mrg)
                                        SD2 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Mrg))
                                        SetDerivativeTerm(1, ConstantTable2.ConstantHashValue(2), K, 1, ConstantTable2.ConstantKeyValue(11), SD1, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), Q, 1, ConstantTable2.ConstantKeyValue(11), SD2, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), J, 1, 1, Corri, .VDetails(Lrg, Mrg))
                                        FillDerivativeMatrix(.VDetails(Lrg, Mrg))
                                        .VDetails(Mrg, Lrg) = .VDetails(Lrg, Mrg)
                                    Next
                                Next
                            End If
                        ' In pattern 3 the correlation's power Cx is the index distance |Lrg -
                        ' Mrg|. For NR = 4, cell (1, 3) receives Corr(1) with power 2, and cell
                        ' (1, 4) receives it with power 3.
                        Case 3
                            If .Hetero = 1 Then
                                SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                                Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(1))
                                K = .PListDiag(1)
                                J = .PListCorr(1)
                                For Lrg = 1 To NR
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Lrg, Lrg))
                                    FillDerivativeMatrix(.VDetails(Lrg, Lrg))
                                Next
                                For Lrg = 1 To iq
                                    For Mrg = Lrg + 1 To NR
                                        ' The lag enters through the Power argument only, and
                                        ' FillDerivativeMatrix later uses it to raise the
                                        ' correlation value through SafePower.
                                        Cx = Math.Abs(Lrg - Mrg)
                                        SetDerivativeTerm(1, 1, K, 1, 1, SDi, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), 1, J, 1, Cx, Corri, .VDetails(Lrg, Mrg))
                                        FillDerivativeMatrix(.VDetails(Lrg, Mrg))
                                        .VDetails(Mrg, Lrg) = .VDetails(Lrg, Mrg)
                                    Next
                                Next
                            Else
                                Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(1))
                                J = .PListCorr(1)
                                For Lrg = 1 To NR
                                    SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                                    K = .PListDiag(Lrg)
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Lrg, Lrg))
                                    FillDerivativeMatrix(.VDetails(Lrg, Lrg))
                                Next
                                For Lrg = 1 To iq
                                    K = .PListDiag(Lrg)
                                    SD1 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                                    For Mrg = Lrg + 1 To NR
                                        Cx = Math.Abs(Lrg - Mrg)
                                        Q = .PListDiag(Mrg)
                                        SD2 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Mrg))
                                        SetDerivativeTerm(1, ConstantTable2.ConstantHashValue(2), K, 1, ConstantTable2.ConstantKeyValue(11), SD1, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), Q, 1, ConstantTable2.ConstantKeyValue(11), SD2, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), J, 1, Cx, Corri, .VDetails(Lrg, Mrg))
                                        FillDerivativeMatrix(.VDetails(Lrg, Mrg))
                                        .VDetails(Mrg, Lrg) = .VDetails(Lrg, Mrg)
                                    Next
                                Next
                            End If
                        ' In pattern 4 the power is the distance between the positions in TMx.TmU,
                        ' not the index gap. With TmU(1) = 0 and TmU(3) = 5, cell (1, 3) gets
                        ' power 5. TmU must hold at least NR entries.
                        Case 4
                            If .Hetero = 1 Then
                                SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                                Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(1))
                                K = .PListDiag(1)
                                J = .PListCorr(1)
                                For Lrg = 1 To NR
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Lrg, Lrg))
                                    FillDerivativeMatrix(.VDetails(Lrg, Lrg))
                                Next
                                For Lrg = 1 To iq
                                    For Mrg = Lrg + 1 To NR
                                        Cx = Math.Abs(TMx.TmU(Lrg) - TMx.TmU(Mrg))
                                        SetDerivativeTerm(1, 1, K, 1, 1, SDi, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), 1, J, 1, Cx, Corri, .VDetails(Lrg, Mrg))
                                        FillDerivativeMatrix(.VDetails(Lrg, Mrg))
                                        .VDetails(Mrg, Lrg) = .VDetails(Lrg, Mrg)
                                    Next
                                Next
                            Else
                                Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(1))
                                J = .PListCorr(1)
                                For Lrg = 1 To NR
                                    SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                                    K = .PListDiag(Lrg)
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Lrg, Lrg))
                                    FillDerivativeMatrix(.VDetails(Lrg, Lrg))
                                Next
                                For Lrg = 1 To iq
                                    K = .PListDiag(Lrg)
                                    SD1 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                                    For Mrg = Lrg + 1 To NR
                                        Q = .PListDiag(Mrg)
                                        SD2 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Mrg))
                                        Cx = Math.Abs(TMx.TmU(Lrg) - TMx.TmU(Mrg))
                                        SetDerivativeTerm(1, ConstantTable2.ConstantHashValue(2), K, 1, ConstantTable2.ConstantKeyValue(11), SD1, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), Q, 1, ConstantTable2.ConstantKeyValue(11), SD2, .VDetails(Lrg, Mrg))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), J, 1, Cx, Corri, .VDetails(Lrg, Mrg))
                                        FillDerivativeMatrix(.VDetails(Lrg, Mrg))
                                        .VDetails(Mrg, Lrg) = .VDetails(Lrg, Mrg)
                                    Next
                                Next
                            End If
                        ' Patterns 5 to 9 give each lag from 1 to P its own correlation, Corr(Lag)
                        ' at PListCorr(Lag). Cells farther than P from the diagonal receive no
                        ' terms.
                        Case 5, 6, 7, 8, 9
                            ' When Pattern equals ConstantHashValue(15), every lag up to NR - 1 is
                            ' used. Otherwise the lag count is Pattern minus
                            ' ConstantHashValue(15), capped at NR - 1 so no band runs outside the
                            ' matrix.
                            If .Pattern = ConstantTable2.ConstantHashValue(15) Then
                                P = NR - 1
                            Else
                                P = .Pattern - ConstantTable2.ConstantHashValue(15)
                                If P > NR - 1 Then
                                    P = NR - 1
                                End If
                            End If
                            If .Hetero = 1 Then
                                SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                                K = .PListDiag(1)
                                For Col = 1 To NR
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Col, Col))
                                    FillDerivativeMatrix(.VDetails(Col, Col))
                                Next
                                ' Each pass fills one band parallel to the diagonal. Col runs
                                ' 1..NR - Lag and Row = Col + Lag, so for NR = 4 and Lag = 2 the
                                ' cells are (1, 3) and (2, 4).
                                For Lag = 1 To P
                                    Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(Lag))
                                    J = .PListCorr(Lag)
                                    For Col = 1 To NR - Lag
                                        Row = Col + Lag
                                        SetDerivativeTerm(1, 1, K, 1, 1, SDi, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), 1, J, 1, 1, Corri, .VDetails(Col, Row))
                                        FillDerivativeMatrix(.VDetails(Col, Row))
                                        .VDetails(Row, Col) = .VDetails(Col, Row)
                                    Next
                                Next
                            Else
                                For Col = 1 To NR
                                    SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Col))
                                    K = .PListDiag(Col)
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Col, Col))
                                    FillDerivativeMatrix(.VDetails(Col, Col))
                                Next
                                For Lag = 1 To P
                                    Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(Lag))
                                    J = .PListCorr(Lag)
                                    For Col = 1 To NR - Lag
                                        Row = Col + Lag
                                        ' Here the diagonal parameters vary along the band: K
                                        ' follows the column position and Q follows the row
                                        ' position of each cell.
                                        K = .PListDiag(Col)
                                        SD1 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Col))
                                        Q = .PListDiag(Row)
                                        SD2 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Row))
                                        SetDerivativeTerm(1, ConstantTable2.ConstantHashValue(2), K, 1, ConstantTable2.ConstantKeyValue(11), SD1, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), Q, 1, ConstantTable2.ConstantKeyValue(11), SD2, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), J, 1, 1, Corri, .VDetails(Col, Row))
                                        FillDerivativeMatrix(.VDetails(Col, Row))
                                        .VDetails(Row, Col) = .VDetails(Col, Row)
                                    Next
                                Next
                            End If
                        ' Patterns 10 to 13 use the same band layout, but one correlation,
                        ' Corr(1), is shared by every lag from 1 to P. P = Pattern -
                        ' ConstantHashValue(25), capped at NR - 1.
                        Case 10, 11, 12, 13
                            P = .Pattern - ConstantTable2.ConstantHashValue(25)
                            If P > NR - 1 Then
                                P = NR - 1
                            End If
                            Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(1))
                            J = .PListCorr(1)
                            If .Hetero = 1 Then
                                SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                                K = .PListDiag(1)
                                For Col = 1 To NR
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Col, Col))
                                    FillDerivativeMatrix(.VDetails(Col, Col))
                                Next
                                For Lag = 1 To P
                                    For Col = 1 To NR - Lag
                                        Row = Col + Lag
                                        SetDerivativeTerm(1, 1, K, 1, 1, SDi, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), 1, J, 1, 1, Corri, .VDetails(Col, Row))
                                        FillDerivativeMatrix(.VDetails(Col, Row))
                                        .VDetails(Row, Col) = .VDetails(Col, Row)
                                    Next
                                Next
                            Else
                                For Col = 1 To NR
                                    SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Col))
                                    K = .PListDiag(Col)
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Col, Col))
                                    FillDerivativeMatrix(.VDetails(Col, Col))
                                Next
                                For Lag = 1 To P
                                    For Col = 1 To NR - Lag
                                        Row = Col + Lag
                                        K = .PListDiag(Col)
                                        SD1 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Col))
                                        Q = .PListDiag(Row)
                                        SD2 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Row))
                                        SetDerivativeTerm(1, ConstantTable2.ConstantHashValue(2), K, 1, ConstantTable2.ConstantKeyValue(11), SD1, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), Q, 1, ConstantTable2.ConstantKeyValue(11), SD2, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), J, 1, 1, Corri, .VDetails(Col, Row))
                                        FillDerivativeMatrix(.VDetails(Col, Row))
                                        .VDetails(Row, Col) = .VDetails(Col, Row)
                                    Next
                                Next
                            End If
                        ' Pattern 14 gives each upper-triangle pair its own correlation, counted
                        ' row by row. For NR = 3, (1, 2) uses Corr(1), (1, 3) uses Corr(2) and (2,
                        ' 3) uses Corr(3), so NR*(NR-1)/2 correlations are read.
                        Case 14
                            If .Hetero = 1 Then
                                SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                                K = .PListDiag(1)
                                For Col = 1 To NR
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Col, Col))
                                    FillDerivativeMatrix(.VDetails(Col, Col))
                                Next
                                ' CorrIdx restarts at 0 for each group and advances once per pair,
                                ' in the same row-by-row order that BuildResidualMatrix uses for
                                ' its Corr index.
                                CorrIdx = 0
                                For Col = 1 To iq
                                    For Row = Col + 1 To NR
                                        CorrIdx = CorrIdx + 1
                                        Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(CorrIdx))
                                        J = .PListCorr(CorrIdx)
                                        SetDerivativeTerm(1, 1, K, 1, 1, SDi, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), 1, J, 1, 1, Corri, .VDetails(Col, Row))
                                        FillDerivativeMatrix(.VDetails(Col, Row))
                                        .VDetails(Row, Col) = .VDetails(Col, Row)
                                    Next
                                Next
                            Else
                                For Col = 1 To NR
                                    SDi = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Col))
                                    K = .PListDiag(Col)
                                    SetDerivativeTerm(1, 0, K, 1, 1, SDi, .VDetails(Col, Col))
                                    FillDerivativeMatrix(.VDetails(Col, Col))
                                Next
                                CorrIdx = 0
                                For Col = 1 To iq
                                    For Row = Col + 1 To NR
                                        CorrIdx = CorrIdx + 1
                                        Corri = TermTestBuilder.ApplyLinkFunction(TMx.CorrPositive, 0, .Corr(CorrIdx))
                                        J = .PListCorr(CorrIdx)
                                        K = .PListDiag(Col)
                                        SD1 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Col))
                                        Q = .PListDiag(Row)
                                        SD2 = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Row))
                                        SetDerivativeTerm(1, ConstantTable2.ConstantHashValue(2), K, 1, ConstantTable2.ConstantKeyValue(11), SD1, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2), Q, 1, ConstantTable2.ConstantKeyValue(11), SD2, .VDetails(Col, Row))
                                        SetDerivativeTerm(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2), J, 1, 1, Corri, .VDetails(Col, Row))
                                        FillDerivativeMatrix(.VDetails(Col, Row))
                                        .VDetails(Row, Col) = .VDetails(Col, Row)
                                    Next
                                Next
                            End If
                    End Select
                End With
            Next
        Next

    End Sub
    ''' <summary>
    ''' Prepares the fixed model MdlF and one model MdlR(N) per random term from the same source
    ''' Model. It then finds the raw positions of the grouping variables and builds labels, contrast
    ''' matrices and index tables. It stops at the first FormError and returns with that error in
    ''' Tmx.FormError.
    ''' </summary>
    Public Sub PrepareModelData(ByRef Tmx As MixedModelTypes.MxM_Type, ByRef TForm As PASS_2025.PanelFrm)
        Dim K As Integer
        Dim I As Integer
        Dim GU As Integer
        Dim TVi As Integer
        Dim N As Integer
        Dim TNoInt As Integer

        With Tmx.MdlF
            ' The fixed model starts as a clone of MR.Model. NoInt is kept as the complement of
            ' Intercept, so an Intercept of 0 or 1 gives NoInt 1 or 0.
            Tmx.MdlF = Tmx.MR.Model.Clone
            .Intercept = Tmx.Fixed.Intercept
            .NoInt = 1 - .Intercept
            .OutModel = Tmx.Fixed.OutModel
            TVi = 0
            ' The fixed model is built with component index 0 and the settings in Random(0). TVi
            ' is only scratch here and is reused below as a model-variable index.
            BuildModelTerms(TVi, Tmx.MdlF, Tmx.Random(0))
            If Len(.FormError) > 0 Then
                Tmx.FormError = .FormError
                Exit Sub
            End If
            ' GR is indexed from 1 to NumRandom. GU holds the running column offset where the next
            ' component's random columns start.
            ReDim Tmx.GR(Tmx.NumRandom)
            GU = 0
            For N = 1 To Tmx.NumRandom
                Tmx.MdlR(N) = Tmx.MR.Model.Clone
                Tmx.MdlR(N).Intercept = Tmx.Random(N).Intercept
                Tmx.MdlR(N).NoInt = 1 - Tmx.MdlR(N).Intercept
                Tmx.MdlR(N).OutModel = Tmx.Random(N).OutModel
                If Tmx.Random(N).GroupVar.VariableId > 0 Then
                    ' The grouping variable is cloned from this component's own model before its
                    ' raw position is searched for.
                    Tmx.Random(N).GroupVar.Var = Tmx.MdlR(N).Vars(Tmx.Random(N).GroupVar.VariableId).Clone

                    ' Raw variables numbered 1..RawVarCount sit at model positions shifted by
                    ' VarOffset. IRawPos keeps the raw number I, not I + VarOffset, because
                    ' BuildSubjectData indexes TMx.Raw(L).i with it. If no VarNo matches, IRawPos
                    ' and NumLevels keep their earlier values.
                    For I = 1 To Tmx.MR.RawVarCount
                        TVi = I + Tmx.MR.VarOffset
                        If Tmx.MR.Model.Vars(TVi).Var.VarNo = Tmx.Random(N).GroupVar.Var.Var.VarNo Then
                            Tmx.Random(N).GroupVar.IRawPos = I
                            Tmx.Random(N).GroupVar.NumLevels = Tmx.Random(N).GroupVar.Var.NumLevels
                            Tmx.GR(N).NumGrpLevels = Tmx.Random(N).GroupVar.NumLevels
                            Exit For
                        End If
                    Next I
                End If
                ' A build error in any random model stops the routine before that component's GR
                ' entry is filled.
                BuildModelTerms(N, Tmx.MdlR(N), Tmx.Random(N))
                If Len(Tmx.MdlR(N).FormError) > 0 Then
                    Tmx.FormError = Tmx.MdlR(N).FormError
                    Exit Sub
                End If
                ' IStart is the total NumXs of the earlier components. With NumXs of 2 and 3,
                ' component 1 starts at 0, component 2 starts at 2, and GU ends at 5.
                Tmx.GR(N).IStart = GU
                Tmx.GR(N).SampleSize = Tmx.MdlR(N).NumXs
                Tmx.GR(N).iStructure = Tmx.Random(N).iStructure
                GU = GU + Tmx.GR(N).SampleSize
                With Tmx.GR(N)
                    .GroupVar = Tmx.Random(N).GroupVar.Clone
                    ' A component without a grouping variable still counts one level, so
                    ' BuildParameterIndex runs its level loop at least once for it.
                    If .NumGrpLevels < 1 Then
                        .NumGrpLevels = 1
                    End If
                End With
            Next 'N

            ' Repeated grouping variables are cloned from the source model MR.Model, not from a
            ' per-component model. They are then located in the raw data in the same way.
            For K = 1 To Tmx.NumRepeated
                With Tmx.Repeated(K).GroupVar
                    If .VariableId > 0 Then
                        .Var = Tmx.MR.Model.Vars(.VariableId).Clone
                        For I = 1 To Tmx.MR.RawVarCount
                            TVi = I + Tmx.MR.VarOffset
                            If Tmx.MR.Model.Vars(TVi).Var.VarNo = .Var.Var.VarNo Then
                                .IRawPos = I
                                .NumLevels = .Var.NumLevels
                                Exit For
                            End If
                        Next I
                    End If
                End With
            Next K
            TNoInt = .NoInt
            ' Labels and then contrast matrices are built for the fixed model first and then for
            ' each random model. Tmx.FormError is checked after each call, and the routine returns
            ' at the first non-empty value.
            ClusterAnalysis.BuildExpressionLabels(TNoInt, Tmx.MR.ResponseVarIndex, Tmx.MR.VarOffset, Tmx.MdlF)
            If Len(Tmx.FormError) > 0 Then Exit Sub
            For N = 1 To Tmx.NumRandom
                TNoInt = Tmx.MdlR(N).NoInt
                ClusterAnalysis.BuildExpressionLabels(TNoInt, Tmx.MR.ResponseVarIndex, Tmx.MR.VarOffset, Tmx.MdlR(N))
                If Len(Tmx.FormError) > 0 Then Exit Sub
            Next N
            ClusterAnalysis.BuildContrastMatrices(Tmx.MR.VarOffset, Tmx.MR.RawVarCount, Tmx.MdlF)
            If Len(Tmx.FormError) > 0 Then Exit Sub
            For N = 1 To Tmx.NumRandom
                ClusterAnalysis.BuildContrastMatrices(Tmx.MR.VarOffset, Tmx.MR.RawVarCount, Tmx.MdlR(N))
                If Len(Tmx.FormError) > 0 Then Exit Sub
            Next N
            ' Term tests and index tables are built only when no earlier step has left an error,
            ' after every model has its labels and contrast matrices.
            TermTestBuilder.BuildFixedTermTests(Tmx, TForm)
            TermTestBuilder.InitializeIndexTables(Tmx, TForm)
            K = Len(Tmx.FormError)
        End With

    End Sub
    ''' <summary>
    ''' Numbers the covariance parameters into Tmx.PList from position 1, first for the random
    ''' components and then for the repeated groups of Pool(0). Each entry records its component,
    ''' group level, kind (CType_Renamed 0 random, 1 repeated), whether it is diagonal, and a
    ''' display name. The positions of repeated entries are written back into PListDiag and
    ''' PListCorr, where BuildGroupMatrices reads them as parameter ids.
    ''' </summary>
    Public Sub BuildParameterIndex(ByRef Tmx As MixedModelTypes.MxM_Type)
        Dim I As Integer
        Dim J As Integer
        Dim N As Integer
        Dim K As Integer
        Dim Tll As Integer
        Dim PListStep As Integer
        Dim PListMx As Integer
        Dim Lrg As Integer
        Dim Xcheck As Integer
        Dim GroupVar As Integer
        Dim Het As Integer
        ' PList grows in chunks of ConstantHashValue(149). Whenever the next position passes
        ' PListMx, ReDim Preserve enlarges the array to GroupVar + PListStep, and the final ReDim
        ' trims it to the exact count.
        PListStep = ConstantTable2.ConstantHashValue(149)
        PListMx = PListStep
        ReDim Tmx.PList(PListMx)
        GroupVar = 0
        ' For each random component and each of its group levels, every GUID entry with one term
        ' gives a diagonal entry. Its Parm and Guid1 both hold that term's GUid.
        For N = 1 To Tmx.NumRandom
            Tll = Tmx.GR(N).NumGrpLevels
            For K = 1 To Tll
                Xcheck = Tmx.GR(N).NumGU
                For I = 1 To Xcheck
                    If Tmx.GR(N).GuidList(I).NumTrms = 1 Then
                        J = Tmx.GR(N).GuidList(I).Terms2(1).GUid
                        GroupVar = GroupVar + 1
                        If GroupVar > PListMx Then
                            PListMx = GroupVar + PListStep
                            ReDim Preserve Tmx.PList(PListMx)
                        End If
                        With Tmx.PList(GroupVar)
                            .CType_Renamed = 0
                            .Component = N
                            .grp = K
                            .Parm = J
                            .DiagType = 1
                            .FormR = 0
                            .Guid1 = J
                            ' The name joins StringTable fragments, the component number and the
                            ' GUID list position. The group level is added only when the component
                            ' has more than one level.
                            .Name = StringTable.GetString(2460406) & N & StringTable.GetString(2460391) & I
                            If Tmx.GR(N).NumGrpLevels > 1 Then
                                .Name = .Name & StringTable.GetString(2460391) & K & StringTable.GetString(2460377)
                            Else
                                .Name = .Name & StringTable.GetString(2460377)
                            End If
                        End With
                    End If
                Next
                ' Off-diagonal entries are added only when OffDiag = 1, one for each GUID entry
                ' with ConstantHashValue(2) terms. Here Parm is the entry's list position, and
                ' Guid1 and Guid2 come from its two terms.
                If Tmx.GR(N).OffDiag = 1 Then
                    Lrg = Tmx.GR(N).NumGU
                    For I = 1 To Lrg
                        If Tmx.GR(N).GuidList(I).NumTrms = ConstantTable2.ConstantHashValue(2) Then
                            GroupVar = GroupVar + 1
                            If GroupVar > PListMx Then
                                PListMx = GroupVar + PListStep
                                ReDim Preserve Tmx.PList(PListMx)
                            End If
                            With Tmx.PList(GroupVar)
                                .CType_Renamed = 0
                                .Component = N
                                .grp = K
                                .Parm = I
                                .DiagType = 0
                                .FormR = 0
                                .Guid1 = Tmx.GR(N).GuidList(I).Terms2(1).GUid
                                .Guid2 = Tmx.GR(N).GuidList(I).Terms2(ConstantTable2.ConstantHashValue(2)).GUid
                                .Name = StringTable.GetString(2460406) & N & StringTable.GetString(2460391) & I
                                If Tmx.GR(N).NumGrpLevels > 1 Then
                                    .Name = .Name & StringTable.GetString(2460391) & K & StringTable.GetString(2460377)
                                Else
                                    .Name = .Name & StringTable.GetString(2460377)
                                End If
                            End With 'PList(GroupVar)
                        End If
                    Next
                End If
            Next
        Next
        ' Each repeated group of Pool(0) adds NDiag diagonal entries and then NCorr correlation
        ' entries. Each entry copies the group's Pattern and Hetero so later code can tell which
        ' structure it belongs to.
        For N = 1 To Tmx.NumRepeated
            Xcheck = Tmx.Pool(0).ParmR(N).GroupCount
            For K = 1 To Xcheck
                With Tmx.Pool(0).ParmR(N).RepeatedGroups(K)
                    J = .Pattern
                    Het = .Hetero
                    Lrg = .NDiag
                    For I = 1 To Lrg
                        GroupVar = GroupVar + 1
                        ' The position is stored in PListDiag before the growth check, but PList
                        ' itself is written only after the array has been enlarged, so the index
                        ' is always valid.
                        .PListDiag(I) = GroupVar
                        If GroupVar > PListMx Then
                            PListMx = GroupVar + PListStep
                            ReDim Preserve Tmx.PList(PListMx)
                        End If
                        With Tmx.PList(GroupVar)
                            .Hetero = Het
                            .Component = N
                            .CType_Renamed = 1
                            .Name = StringTable.GetString(2460379) & N & StringTable.GetString(2460391) & I
                            .Pattern = J
                            .DiagType = 1
                            .FormR = 0
                            .grp = K
                            .Parm = I
                            If Tmx.Pool(0).ParmR(N).GroupCount > 1 Then
                                .Name = .Name & StringTable.GetString(2460391) & K & StringTable.GetString(2460377)
                            Else
                                .Name = .Name & StringTable.GetString(2460377)
                            End If
                        End With
                    Next 'I
                    Lrg = .NCorr
                    For I = 1 To Lrg
                        GroupVar = GroupVar + 1
                        .PListCorr(I) = GroupVar
                        If GroupVar > PListMx Then
                            PListMx = GroupVar + PListStep
                            ReDim Preserve Tmx.PList(PListMx)
                        End If
                        With Tmx.PList(GroupVar)
                            .CType_Renamed = 1
                            .Component = N
                            .grp = K
                            .Parm = I
                            .DiagType = 0
                            .FormR = 0
                            .Pattern = J
                            .Hetero = Het
                            .Name = StringTable.GetString(2460379) & N & StringTable.GetString(2460391) & I
                            If Tmx.Pool(0).ParmR(N).GroupCount > 1 Then
                                .Name = .Name & StringTable.GetString(2460391) & K & StringTable.GetString(2460377)
                            Else
                                .Name = .Name & StringTable.GetString(2460377)
                            End If
                        End With 'PList(GroupVar)
                    Next
                    ' FormR = 1 marks the last entry written for this group: its last correlation
                    ' entry, or its last diagonal entry when NCorr is 0.
                    Tmx.PList(GroupVar).FormR = 1
                End With 'Tmx.Pool(0).ParmR(N).grp(K)
            Next 'K
        Next 'N

        ' Example: one random component with one level, two single-term GUIDs and one pair, then a
        ' repeated group with NDiag = 3 and NCorr = 1. These give positions 1 and 2 as diagonal, 3
        ' as off-diagonal, 4 to 6 as repeated diagonal and 7 as the correlation, so NumPlist = 7.
        Tmx.NumPlist = GroupVar
        ReDim Preserve Tmx.PList(GroupVar)

    End Sub
    ''' <summary>
    ''' Fills TGrp.RepeatMatrix, an NR by NR covariance matrix with index 0 unused, from the group's
    ''' Diag and Corr values after TermTestBuilder.ApplyLinkFunction. Variances use link code
    ''' ConstantHashValue(2) and correlations use TCorr. Under Hetero = 1, one variance Vr fills the
    ''' diagonal and an off-diagonal entry is correlation times Vr. Otherwise each position has its
    ''' own variance, and an off-diagonal entry is correlation times S(i)·S(j), the square roots of
    ''' the absolute variances. The patterns place correlations as in BuildGroupMatrices; zi gives
    ''' the positions used by pattern 4.
    ''' </summary>
    Public Sub BuildResidualMatrix(ByRef TCorr As Integer, ByRef TGrp As MixedModelTypes.MxM_RpGrpType, ByRef TCoefs As Integer, ByRef zi() As Double)
        Dim bp As Double
        Dim Vr As Double
        Dim Cx As Double
        Dim J As Integer
        Dim Lrg As Integer
        Dim Mrg As Integer
        Dim NR As Integer
        Dim P As Integer
        Dim iq As Integer
        Dim Cnt As Integer
        Dim S() As Double

        With TGrp
            NR = .RepeatedDimension
            iq = .RepeatedDimension - 1
            ' A Pattern outside 1 to 14 reallocates nothing, so RepeatMatrix keeps whatever it
            ' held before.
            Select Case .Pattern
                Case 1
                    ' ReDim zeroes the Double matrix, so any cell a pattern does not set stays 0;
                    ' pattern 1 sets only the diagonal.
                    ReDim .RepeatMatrix(NR, NR)
                    If .Hetero = 1 Then
                        Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                        For Lrg = 1 To NR
                            .RepeatMatrix(Lrg, Lrg) = Vr
                        Next
                    Else
                        For Lrg = 1 To NR
                            .RepeatMatrix(Lrg, Lrg) = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                        Next
                    End If
                Case 2
                    ReDim .RepeatMatrix(NR, NR)
                    If .Hetero = 1 Then
                        Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                        ' Correlation times variance is computed once and placed in every
                        ' off-diagonal cell. For Vr = 4 and a correlation of 0.25, the diagonal is
                        ' 4 and every other cell is 1.
                        bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(1)) * Vr
                        For Lrg = 1 To NR
                            .RepeatMatrix(Lrg, Lrg) = Vr
                            For Mrg = Lrg + 1 To NR
                                .RepeatMatrix(Lrg, Mrg) = bp
                                .RepeatMatrix(Mrg, Lrg) = bp
                            Next
                        Next
                    Else
                        ReDim S(NR)
                        For Lrg = 1 To NR
                            Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                            ' S holds square roots of absolute variances. This turns the
                            ' correlation into a covariance, and Abs keeps Math.Sqrt from
                            ' returning NaN for a negative transformed variance.
                            S(Lrg) = Math.Sqrt(Math.Abs(Vr))
                            .RepeatMatrix(Lrg, Lrg) = Vr
                        Next
                        bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(1))
                        For Lrg = 1 To iq
                            For Mrg = Lrg + 1 To NR
                                .RepeatMatrix(Lrg, Mrg) = bp * S(Lrg) * S(Mrg)
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    End If
                Case 3
                    ReDim .RepeatMatrix(NR, NR)
                    If .Hetero = 1 Then
                        Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                        For Lrg = 1 To NR
                            .RepeatMatrix(Lrg, Lrg) = Vr
                        Next
                        bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(1))
                        For Lrg = 1 To iq
                            ' Cx restarts at 1 on each row and takes one more factor of bp per
                            ' step to the right, so cell (Lrg, Mrg) gets bp^(Mrg - Lrg). For bp =
                            ' 0.5 and Vr = 4: (1, 2) = 2, (1, 3) = 1 and (1, 4) = 0.5.
                            Cx = 1
                            For Mrg = Lrg + 1 To NR
                                Cx = Cx * bp
                                .RepeatMatrix(Lrg, Mrg) = Cx * Vr
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    Else
                        ReDim S(NR)
                        For Lrg = 1 To NR
                            Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                            .RepeatMatrix(Lrg, Lrg) = Vr
                            S(Lrg) = Math.Sqrt(Math.Abs(Vr))
                        Next
                        bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(1))
                        For Lrg = 1 To iq
                            Cx = 1
                            For Mrg = Lrg + 1 To NR
                                Cx = Cx * bp
                                .RepeatMatrix(Lrg, Mrg) = Cx * S(Lrg) * S(Mrg)
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    End If
                Case 4
                    ReDim .RepeatMatrix(NR, NR)
                    If .Hetero = 1 Then
                        Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                        For Lrg = 1 To NR
                            .RepeatMatrix(Lrg, Lrg) = Vr
                        Next
                        bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(1))
                        For Lrg = 1 To iq
                            For Mrg = Lrg + 1 To NR
                                ' The exponent is the distance between the zi positions. A
                                ' negative bp is flipped to its magnitude and stays flipped for
                                ' later cells, and a zero bp gives 0 rather than 0^Cx. For bp =
                                ' 0.6, zi(1) = 1 and zi(3) = 3: Cx = 2, so the cell is 0.36·Vr.
                                Cx = Math.Abs(zi(Lrg) - zi(Mrg))
                                If bp < 0 Then bp = -bp
                                If bp > 0 Then
                                    Cx = bp ^ Cx
                                Else
                                    Cx = 0
                                End If
                                .RepeatMatrix(Lrg, Mrg) = Cx * Vr
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    Else
                        ReDim S(NR)
                        For Lrg = 1 To NR
                            Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                            .RepeatMatrix(Lrg, Lrg) = Vr
                            S(Lrg) = Math.Sqrt(Math.Abs(Vr))
                        Next
                        bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(1))
                        For Lrg = 1 To iq
                            For Mrg = Lrg + 1 To NR
                                ' This branch uses the magnitude of bp without changing bp itself.
                                ' Equal zi values give distance 0 and so a factor of 1 whenever bp
                                ' is nonzero.
                                Cx = Math.Abs(zi(Lrg) - zi(Mrg))
                                If bp > 0 Then
                                    Cx = bp ^ Cx
                                ElseIf bp < 0 Then
                                    Cx = Math.Abs(bp) ^ Cx
                                Else
                                    Cx = 0
                                End If
                                .RepeatMatrix(Lrg, Mrg) = Cx * S(Lrg) * S(Mrg)
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    End If
                Case 5, 6, 7, 8, 9 '(Arma(p,q) Specifications)
                    ReDim .RepeatMatrix(NR, NR)
                    ' P is worked out as in BuildGroupMatrices, and lag cells beyond P stay 0 from
                    ' the ReDim. For NR = 5 and P = 2, cell (1, 4) remains 0.
                    If .Pattern = ConstantTable2.ConstantHashValue(15) Then
                        P = NR - 1
                    Else
                        P = .Pattern - ConstantTable2.ConstantHashValue(15)
                        If P > NR - 1 Then P = NR - 1
                    End If
                    If .Hetero = 1 Then
                        Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                        For Lrg = 1 To NR
                            .RepeatMatrix(Lrg, Lrg) = Vr
                        Next
                        For J = 1 To P
                            ' Each lag J uses its own correlation, Corr(J), so Corr must hold at
                            ' least P values.
                            bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(J)) * Vr
                            For Lrg = 1 To NR - J
                                Mrg = Lrg + J
                                .RepeatMatrix(Lrg, Mrg) = bp
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    Else
                        ReDim S(NR)
                        For Lrg = 1 To NR
                            Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                            .RepeatMatrix(Lrg, Lrg) = Vr
                            S(Lrg) = Math.Sqrt(Math.Abs(Vr))
                        Next
                        For J = 1 To P
                            bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(J))
                            For Lrg = 1 To NR - J
                                Mrg = Lrg + J
                                .RepeatMatrix(Lrg, Mrg) = bp * S(Lrg) * S(Mrg)
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    End If
                Case 10, 11, 12, 13
                    ReDim .RepeatMatrix(NR, NR)
                    P = .Pattern - ConstantTable2.ConstantHashValue(25)
                    If P > NR - 1 Then
                        P = NR - 1
                    End If
                    ' One correlation serves every lag from 1 to P, so all filled bands share the
                    ' same value.
                    bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(1))
                    If .Hetero = 1 Then
                        Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                        For Lrg = 1 To NR
                            .RepeatMatrix(Lrg, Lrg) = Vr
                        Next
                        For J = 1 To P
                            For Lrg = 1 To NR - J
                                Mrg = Lrg + J
                                .RepeatMatrix(Lrg, Mrg) = bp * Vr
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    Else
                        ReDim S(NR)
                        For Lrg = 1 To NR
                            Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                            .RepeatMatrix(Lrg, Lrg) = Vr
                            S(Lrg) = Math.Sqrt(Math.Abs(Vr))
                        Next
                        For J = 1 To P
                            For Lrg = 1 To NR - J
                                Mrg = Lrg + J
                                .RepeatMatrix(Lrg, Mrg) = bp * S(Lrg) * S(Mrg)
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    End If
                Case 14
                    ReDim .RepeatMatrix(NR, NR)
                    If .Hetero = 1 Then
                        Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(1))
                        For Lrg = 1 To NR
                            .RepeatMatrix(Lrg, Lrg) = Vr
                        Next
                        ' Cnt numbers the pairs row by row to pick Corr(Cnt). This is the same
                        ' order BuildGroupMatrices uses, so a pair's correlation lines up with its
                        ' PListCorr position.
                        Cnt = 0
                        For Lrg = 1 To iq
                            For Mrg = Lrg + 1 To NR
                                Cnt = Cnt + 1
                                bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(Cnt))
                                .RepeatMatrix(Lrg, Mrg) = bp * Vr
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    Else
                        ReDim S(NR)
                        For Lrg = 1 To NR
                            Vr = TermTestBuilder.ApplyLinkFunction(ConstantTable2.ConstantHashValue(2), 0, .Diag(Lrg))
                            .RepeatMatrix(Lrg, Lrg) = Vr
                            S(Lrg) = Math.Sqrt(Math.Abs(Vr))
                        Next
                        Cnt = 0
                        For Lrg = 1 To iq
                            For Mrg = Lrg + 1 To NR
                                Cnt = Cnt + 1
                                bp = TermTestBuilder.ApplyLinkFunction(TCorr, 0, .Corr(Cnt))
                                .RepeatMatrix(Lrg, Mrg) = bp * S(Lrg) * S(Mrg)
                                .RepeatMatrix(Mrg, Lrg) = .RepeatMatrix(Lrg, Mrg)
                            Next
                        Next
                    End If
            End Select
        End With
    End Sub
    Public Function JoinSelectedNames(ByRef SList As String, ByRef SList2 As String, ByRef NumRows As Integer, ByRef GrpNo() As Integer, ByRef GrpAssign As Integer) As String
        Dim J As Integer
        Dim N As Integer
        Dim I As Integer
        Dim NStr As String() = Nothing
        Dim NStr2 As String() = Nothing
        Dim SDelimTemp As String
        Dim GetString As Integer

        ' If either list is empty, the result is an empty string and nothing is parsed.
        If Len(SList) = 0 Or Len(SList2) = 0 Then
            GetString = 0
        Else
            GetString = 1
        End If

        If GetString = 0 Then
            JoinSelectedNames = ""
            Exit Function
        End If

        J = DelimitedTextParser.parse(SList, StringTable.GetString(2460652), NStr)
        N = DelimitedTextParser.parse(SList2, StringTable.GetString(2460652), NStr2)
        ' Both lists must split into exactly NumRows items. Otherwise SList2 is returned
        ' unchanged, so a count mismatch never yields a partly merged list.
        If J = NumRows And N = NumRows Then
            GetString = 0
        Else
            GetString = 1
        End If

        If GetString = 0 Then
            ' The parsed items are read from index 1, and GrpNo must reach index NumRows.
            For I = 1 To J
                If GrpNo(I) = GrpAssign Then NStr2(I) = NStr(I)
            Next
        Else
            JoinSelectedNames = SList2
            Exit Function
        End If

        ' The join restarts from item 1 and adds the delimiter before each later item, so no
        ' delimiter is left at either end.
        SDelimTemp = NStr2(1)
        For I = 2 To NumRows
            SDelimTemp = SDelimTemp & StringTable.GetString(2460652) & NStr2(I)
        Next

        JoinSelectedNames = SDelimTemp
    End Function
    ''' <summary>
    ''' Looks in random component TSub for the two-term GUID entry that pairs DfGroups VT and
    ''' VIFact, in either order. It returns that entry's position in GR(TSub).GuidList, or 0 when
    ''' the subject levels of the two groups differ or no entry matches.
    ''' </summary>
    Public Function FindMatchingTermIndex(ByRef TSub As Integer, ByRef VT As Integer, ByRef VIFact As Integer, ByRef TMx As MixedModelTypes.MxM_Type) As Integer
        Dim K As Integer
        Dim I As Integer
        Dim J As Integer
        Dim FirIf As Integer
        Dim FjrJf As Integer
        Dim NR As Integer
        Dim NJ As Integer
        Dim SrNum As Integer
        Dim SjNum As Integer
        Dim P As Integer
        Dim Mg As Integer
        Dim Found As Integer
        Dim ALpDF As LinearModelTypes.MLDFType
        Dim AJpDF As LinearModelTypes.MLDFType

        With TMx.MdlR(TSub)
            ' The group with fewer variables becomes ALpDF, and VIFact does so on a tie. Because
            ' the later match accepts either order, the swap only decides which GUID lands in
            ' SrNum and which in SjNum.
            If .DfGroups(VT).NumVars < .DfGroups(VIFact).NumVars Then
                ALpDF = .DfGroups(VT).Clone
                AJpDF = .DfGroups(VIFact).Clone
            Else
                ALpDF = .DfGroups(VIFact).Clone
                AJpDF = .DfGroups(VT).Clone
            End If
        End With
        NR = ALpDF.NumVars
        NJ = AJpDF.NumVars
        ' The two start values differ (-1 and 0). If neither group has a variable with SubjectType
        ' 1, the levels never compare equal and the result is 0. Each loop keeps the Lvl of the
        ' last subject-type variable it sees.
        FirIf = -1
        FjrJf = 0
        For I = 1 To NR
            If ALpDF.SubjectType(I) = 1 Then
                FirIf = ALpDF.Lvl(I)
            End If
        Next
        For I = 1 To NJ
            If AJpDF.SubjectType(I) = 1 Then
                FjrJf = AJpDF.Lvl(I)
            End If
        Next
        If FirIf = FjrJf Then
            SrNum = ALpDF.GUid
            SjNum = AJpDF.GUid
            Found = 0

            For J = 1 To TMx.GR(TSub).NumGU
                If TMx.GR(TSub).GuidList(J).NumTrms = ConstantTable2.ConstantHashValue(2) Then
                    P = TMx.GR(TSub).GuidList(J).Terms2(1).GUid
                    Mg = TMx.GR(TSub).GuidList(J).Terms2(ConstantTable2.ConstantHashValue(2)).GUid

                    'Matching is tested with either or both Groupings
                    K = 0
                    ' A pair matches in either orientation, and the first matching entry in list
                    ' order is returned.
                    If P = SrNum And Mg = SjNum Then K = 1
                    If P = SjNum And Mg = SrNum Then K = 1
                    If K = 1 Then
                        Found = J
                        Exit For
                    End If
                End If
            Next
            Return Found
        End If
        Return 0

    End Function
    ''' <summary>
    ''' Packs per-subject data into TMx.S(1..NumSubjects). For each observation it stores the fixed
    ''' design row, the response, the random-effects row (ZrList) and the group level of each random
    ''' and repeated grouping variable. It also sets the totals NX (fixed columns), nz (the sum of
    ''' each MdlR(J).NumXs), NT (all observations) and MaxNi (the largest subject size). S(0) is a
    ''' scratch record that is reallocated for each subject and cloned into TMx.S(J).
    ''' </summary>
    Public Sub BuildSubjectData(ByRef TMx As MixedModelTypes.MxM_Type)
        Dim i0 As Integer
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim TcR As MixedModelTypes.MxM_ZrType
        Dim L As Integer
        Dim S(0) As MixedModelTypes.MxM_SDataType
        Dim NCol As Integer
        Dim Qmax As Integer
        Dim NT_Sum As Integer
        Dim Q As Integer
        Dim NX_Re As Integer
        Dim TXi() As Double = Nothing
        Dim TYi() As Double = Nothing

        ReDim TMx.S(TMx.NumSubjects)
        S(0).FixedCount = TMx.MdlF.NumXs
        S(0).nz = 0
        For J = 1 To TMx.NumRandom
            S(0).nz = S(0).nz + TMx.MdlR(J).NumXs
        Next J
        NT_Sum = S(0).nz
        TMx.nz = NT_Sum
        ' The response is read from column FixedCount + 1 of the first CollectDesignRow result.
        ' With NX = 3, TXi(1..3) is copied as the design row and TXi(4) is the response.
        Q = S(0).FixedCount + 1
        NX_Re = S(0).FixedCount
        TMx.NX = NX_Re
        TMx.nz = NT_Sum
        TMx.MaxNi = 0
        TMx.NT = 0
        For J = 1 To TMx.NumSubjects
            ' Subject(J).N is the observation count, and Subject(J).K(K) below gives the data row
            ' L of each observation.
            Qmax = TMx.Subject(J).N
            If Qmax > TMx.MaxNi Then
                TMx.MaxNi = Qmax
            End If
            S(0).ObservationCount = Qmax
            TMx.NT = TMx.NT + Qmax
            S(0).Subject = J
            ReDim S(0).Responses(Qmax)
            ReDim S(0).FixedDesign(Qmax, NX_Re)
            ReDim S(0).zi(Qmax)
            ReDim S(0).RandomInfo(Qmax)
            ReDim S(0).Row(Qmax)
            ReDim S(0).ZrList(Qmax)
            i0 = Qmax
            For K = 1 To i0
                ' Group-index arrays are reallocated for every observation, so they start at 0
                ' before any raw level is read.
                ReDim S(0).RandomInfo(K).GroupIndices(TMx.NumRepeated)

                L = TMx.Subject(J).K(K)
                S(0).Row(K) = L
                NCol = 0
                ' CollectDesignRow is called twice per row, first with 0 and then with 1. The
                ' first result supplies the fixed columns and the response; the second call writes
                ' straight into ZrList(K).
                TermTestBuilder.CollectDesignRow(NCol, L, TMx, TXi, TcR)

                ' RowIndices and ZValues are sized to nz, the total number of random columns over
                ' all components.
                ReDim S(0).zi(K).RowIndices(NT_Sum)
                ReDim S(0).zi(K).ZValues(NT_Sum)
                ReDim S(0).zi(K).GroupIndices(TMx.NumRandom)
                ' NCol was passed ByRef, so it is reset here to make the copy below take exactly
                ' NX_Re fixed columns.
                NCol = NX_Re

                For I = 1 To NCol
                    S(0).FixedDesign(K, I) = TXi(I)
                Next

                S(0).Responses(K) = TXi(Q)

                TermTestBuilder.CollectDesignRow(1, L, TMx, TYi, S(0).ZrList(K))

                For I = 1 To TMx.NumRandom
                    ' The level is read from the raw data at the stored IRawPos. A level of 0, or
                    ' a component with no grouping variable, maps to 1, so every observation lands
                    ' in some group.
                    If TMx.Random(I).GroupVar.VariableId > 0 Then
                        S(0).zi(K).GroupIndices(I) = TMx.Raw(L).i(TMx.Random(I).GroupVar.IRawPos)
                    End If
                    If S(0).zi(K).GroupIndices(I) = 0 Then
                        S(0).zi(K).GroupIndices(I) = 1
                    End If
                Next I

                For I = 1 To TMx.NumRepeated
                    If TMx.Repeated(I).GroupVar.VariableId > 0 Then
                        ' Repeated grouping variables follow the same rule: a raw level of 0, or
                        ' no variable, counts as group 1.
                        S(0).RandomInfo(K).GroupIndices(I) = TMx.Raw(L).i(TMx.Repeated(I).GroupVar.IRawPos)
                    End If
                    If S(0).RandomInfo(K).GroupIndices(I) = 0 Then
                        S(0).RandomInfo(K).GroupIndices(I) = 1
                    End If
                Next I
            Next K
            ' S(0) is cloned into the subject's slot before the next pass reallocates its arrays
            ' with ReDim.
            TMx.S(J) = S(0).Clone

        Next J

    End Sub
    ''' <summary>
    ''' Resets Pool(0) and Pool(1) to clones of a fresh pool whose Subject array ends at
    ''' ConstantHashValue(7) - 1. It then fits the model and stores the elapsed seconds in
    ''' TMxM.DE.Time. A SolutionType of 0 or ConstantHashValue(7) selects
    ''' FitByDifferentialEvolution; any other value selects RunModelFit.
    ''' </summary>
    Public Sub RunTimedFit(ByRef TMxM As MixedModelTypes.MxM_Type, ByRef TForm As PASS_2025.PanelFrm)
        Dim T As Object
        Dim ST As Object
        Dim K As Integer
        Dim Pools(0) As MixedModelTypes.MxM_PoolType
        ReDim Pools(0).Subject(ConstantTable2.ConstantHashValue(7) - 1)
        TMxM.Pool(0) = Pools(0).Clone
        TMxM.Pool(1) = Pools(0).Clone
        ' DateAndTime.Timer returns seconds since midnight as a Double, and the two readings are
        ' subtracted late-bound through Object under Option Strict Off.
        ST = DateAndTime.Timer
        K = TMxM.SolutionType
        If K = 0 OrElse K = ConstantTable2.ConstantHashValue(7) Then
            ModelEstimation.FitByDifferentialEvolution(TMxM, TForm)
        Else
            ModelEstimation.RunModelFit(TMxM, TForm)
        End If
        T = DateAndTime.Timer
        TMxM.DE.Time = T - ST

    End Sub
    ''' <summary>
    ''' Writes one parameter term into slot Paran of VF.Parm: its PList position, coefficient, power
    ''' and current value. Formula is overwritten on every call, so FillDerivativeMatrix sees the
    ''' form from the last call for a cell. The callers in BuildGroupMatrices pass the same form for
    ''' every slot of a cell. VF.Parm must already reach index Paran.
    ''' </summary>
    Public Sub SetDerivativeTerm(ByRef Paran As Integer, ByRef Form As Integer, ByRef PListMx As Integer, ByRef Coef As Double, ByRef Power As Double, ByRef Valu As Double, ByRef VF As MixedModelTypes.MxM_ViiDetailType)
        VF.Formula = Form
        With VF.Parm(Paran)
            .PListId = PListMx
            .Coef = Coef
            .Power = Power
            .Value = Valu
        End With

    End Sub
    ''' <summary>
    ''' Fills VF.DerivativeMatrix from the terms set by SetDerivativeTerm. Row and column 0 hold the
    ''' first partial derivatives of the cell value with respect to each slot's parameter, the other
    ''' entries hold second partials, and each value is mirrored so the matrix is symmetric. A
    ''' formula value other than 0, 1 or 2 sets nothing.
    ''' </summary>
    Public Sub FillDerivativeMatrix(ByRef VF As MixedModelTypes.MxM_ViiDetailType)
        Dim N As Double
        Dim q As Double
        Dim T As Double
        Dim R2 As Double
        Dim LK As Double
        Dim G As Double
        Dim SqQ As Double
        Dim SqR As Double
        Dim s As Integer

        Select Case VF.Formula
            ' Formula 0 makes the value the slot-1 parameter itself. Its first derivative is 1,
            ' and the second-derivative entries keep their allocated contents.
            Case 0
                VF.DerivativeMatrix(0, 1) = 1
                VF.DerivativeMatrix(1, 0) = 1
            Case 1
                ' Formula 1 treats the value as q·N^T, where q is the slot-1 value and N and T are
                ' the value and power in slot ConstantHashValue(12). If q or N is 0, the matrix is
                ' left untouched.
                N = VF.Parm(ConstantTable2.ConstantHashValue(12)).Value
                q = VF.Parm(1).Value
                T = VF.Parm(ConstantTable2.ConstantHashValue(12)).Power
                If N <> 0 And q <> 0 Then
                    s = 0
                Else
                    s = 1
                End If
                If s = 0 Then
                    ' LK = N^T through SafePower, and G = LK / N = N^(T-1). Example: q = 4, N =
                    ' 0.5 and T = 2 give LK = 0.25 and G = 0.5. Then d/dq = 0.25, d/dN = T·q·G =
                    ' 4, d²/dN² = T(T-1)·q·G/N = 8 and the cross term T·G = 1.
                    LK = SafePower(N, T)
                    G = LK / N
                    ' For T = 1 the value is q·N, so the first derivatives are N and q, the cross
                    ' derivative is 1 and the pure second derivatives are 0.
                    If T = 1 Then
                        VF.DerivativeMatrix(1, 0) = N
                        VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), 0) = q
                    Else
                        VF.DerivativeMatrix(1, 0) = LK
                        VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), 0) = T * q * G
                    End If
                    VF.DerivativeMatrix(0, 1) = VF.DerivativeMatrix(1, 0)
                    VF.DerivativeMatrix(0, ConstantTable2.ConstantHashValue(12)) = VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), 0)
                    If T = 1 Then
                        VF.DerivativeMatrix(1, 1) = 0
                        VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(12)) = 0
                        VF.DerivativeMatrix(1, ConstantTable2.ConstantHashValue(12)) = 1
                    Else
                        VF.DerivativeMatrix(1, 1) = 0
                        VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(12)) = T * (T - 1) * q * G / N
                        VF.DerivativeMatrix(1, ConstantTable2.ConstantHashValue(12)) = T * G
                    End If
                    VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), 1) = VF.DerivativeMatrix(1, ConstantTable2.ConstantHashValue(12))
                End If
            Case 2
                ' Formula 2 uses q in slot 1, R2 in slot ConstantHashValue(2), and N with power T
                ' in slot ConstantHashValue(12). The row-0 entries are the first partials of
                ' sqrt|q|·sqrt|R2|·N^T for positive q and R2; for example, the partial in q is
                ' SqR/SqQ·LK/2.
                q = VF.Parm(1).Value
                R2 = VF.Parm(ConstantTable2.ConstantHashValue(2)).Value
                N = VF.Parm(ConstantTable2.ConstantHashValue(12)).Value
                T = VF.Parm(ConstantTable2.ConstantHashValue(12)).Power
                ' A zero in any of the three values leaves the matrix untouched, which also keeps
                ' the divisions by SqQ, SqR and N below away from zero.
                If q <> 0 And R2 <> 0 And N <> 0 Then
                    s = 0
                Else
                    s = 1
                End If

                If s = 0 Then
                    LK = SafePower(N, T)
                    G = LK / N
                    SqQ = Math.Sqrt(Math.Abs(q))
                    SqR = Math.Sqrt(Math.Abs(R2))

                    If SqQ > 0 Then
                        VF.DerivativeMatrix(1, 0) = SqR / SqQ * LK / 2
                    End If
                    If SqR > 0 Then
                        VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(2), 0) = SqQ / SqR * LK / 2
                    End If
                    VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), 0) = T * SqQ * SqR * LK / N
                    ' The second partials in q and R2 are scaled by ConstantKeyValue(266) and
                    ' ConstantKeyValue(267). The partials involving N use the same T and T(T-1)
                    ' factors as formula 1.
                    VF.DerivativeMatrix(1, 1) = ConstantTable2.ConstantKeyValue(266) / SqQ ^ 3 * SqR * LK
                    VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(266) / SqR ^ 3 * SqQ * LK
                    VF.DerivativeMatrix(1, ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(267) / SqQ / SqR * LK
                    VF.DerivativeMatrix(1, ConstantTable2.ConstantHashValue(12)) = T / 2 / SqQ * SqR * G
                    VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12)) = T / 2 * SqQ / SqR * G
                    VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(12)) = T * (T - 1) * SqQ * SqR * G / N
                    VF.DerivativeMatrix(0, 1) = VF.DerivativeMatrix(1, 0)
                    VF.DerivativeMatrix(0, ConstantTable2.ConstantHashValue(2)) = VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(2), 0)
                    VF.DerivativeMatrix(0, ConstantTable2.ConstantHashValue(12)) = VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), 0)
                    VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(2), 1) = VF.DerivativeMatrix(1, ConstantTable2.ConstantHashValue(2))
                    VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), 1) = VF.DerivativeMatrix(1, ConstantTable2.ConstantHashValue(12))
                    VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2)) = VF.DerivativeMatrix(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12))
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Enumerates every combination of levels of Nv factors, where factor K has Cats(K) levels. NC
    ''' is the product of Cats(1..Nv) and is also written into Cats(0). Id(K, I) is the level of
    ''' factor K in combination I, with the last factor changing fastest. Example: Nv = 2, Cats(1) =
    ''' 2 and Cats(2) = 3 give NC = 6, row 1 = 1,1,1,2,2,2 and row 2 = 1,2,3,1,2,3. A zero in Cats
    ''' gives NC = 0; Nv = 0 gives NC = 1.
    ''' </summary>
    Public Sub BuildPatternMatrix(ByRef Nv As Integer, ByRef Cats As Integer(), ByRef NC As Integer, ByRef Id As Integer(,))
        Dim Lv As Integer
        Dim Cnt As Integer
        Dim I As Integer
        Dim NLv_ As Integer
        Dim Rep As Integer
        Dim K As Integer
        Dim NTot As Integer
        Dim NCx As Integer

        NC = 1
        NLv_ = Nv
        For K = 1 To NLv_
            NC = NC * Cats(K)
        Next
        Cats(0) = NC
        NTot = Nv
        ReDim Id(Nv, NC)
        For K = 1 To NTot
            ' Rep is the product of the level counts of the factors after K. It equals the number
            ' of consecutive combinations that share one level of factor K.
            Rep = 1
            For I = K + 1 To Nv
                Rep = Rep * Cats(I)
            Next
            Cnt = 0
            Lv = 1
            NCx = NC
            For I = 1 To NCx
                Cnt = Cnt + 1
                ' Cnt counts within the current run: after Rep entries the level moves up, and it
                ' wraps back to 1 once it passes Cats(K).
                If Cnt > Rep Then
                    Cnt = 1
                    Lv = Lv + 1
                End If
                If Lv > Cats(K) Then
                    Lv = 1
                End If
                Id(K, I) = Lv
            Next
        Next

    End Sub
    ' Output = Exact location of Identifier Number Id (0 if not found)
    Public Function FindIndexOf(ByRef NList As Integer, ByRef Id As Integer, ByRef List() As Integer) As Integer
        Dim Indp As Integer
        Dim IPos As Integer
        IPos = 0
        ' Scans positions 1..NList in order, so the first of any duplicates wins. List(0) is never
        ' examined, and NList of 0 or less returns 0.
        For Indp = 1 To NList
            If Id = List(Indp) Then
                IPos = Indp
                Exit For
            End If
        Next
        Return IPos
    End Function
    ''' <summary>
    ''' Computes a to the power b while avoiding inputs where ^ would give NaN. A base of 0 gives 0,
    ''' even when the exponent is 0. An exponent of 0 gives 1. A non-whole exponent uses ^ for a
    ''' positive base and returns 0 for a negative one. A whole exponent uses repeated
    ''' multiplication, so a negative base keeps its sign. Examples: (9, 0.5) gives 3, (-2, 0.5)
    ''' gives 0 and (-2, 3) gives -8.
    ''' </summary>
    Public Function SafePower(ByRef a As Double, ByRef b As Double) As Double
        Dim ay As Double
        Dim T1 As Integer
        Dim Truez As Integer
        If a = 0 Then
            ay = 0
        ElseIf b = 0 Then
            ay = 1
        ElseIf TryRoundToWhole(b) = 0 Then
            If a > 0 Then
                ay = a ^ b
            Else
                ay = 0
            End If
        Else
            ' Select Case compares b exactly, so an exponent that is near 1 to 4 but not equal to
            ' it falls to Case Else. There CInt rounds it to the nearest integer to set the number
            ' of multiplications.
            Select Case b
                Case 0
                    ay = 1
                Case 1
                    ay = a
                Case 2
                    ay = a * a
                Case 3
                    ay = a * a * a
                Case 4
                    ay = a * a * a * a
                Case Else
                    ay = 1
                    Truez = CInt(b)
                    For T1 = 1 To Truez
                        ay = ay * a
                    Next
            End Select
        End If

        Return ay
    End Function
End Module
