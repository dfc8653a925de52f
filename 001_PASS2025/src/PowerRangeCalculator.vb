''' <summary>
''' Supports a power-calculation search with three helpers that keep no state of their own and read
''' only tuning values from ConstantTable2. One unpacks one column of a results matrix into a
''' property record, one finds an array's smallest entry, and one proposes the next trial value
''' between two bounds. NextTrialValue keeps its progress in the caller's Iter counter.
''' </summary>
Module PowerRangeCalculator
#Region " CVR480 Calcs - MeanPlots "
    '================================================================================================================
    Private Sub Get_MeanPlot_UpperLower(ByRef FirstOne As Integer, ByRef LastOne As Integer, ByRef i As Integer, ByRef Gam1 As Double, ByRef Gam2 As Double, ByRef Prop As PowerTypes.MCcntlPropDetailType, ByRef VVs As Double(,))
        '---------------------------------------------------------------------------------
        ' Reads Power Calculation Data to Array
        '---------------------------------------------------------------------------------
        Dim j As Integer
        Dim k As Integer

        '  Shift Data to same column for sorting
        '  Get rid of double subscripted variables
        FirstOne = 0
        LastOne = 0
        Gam1 = ConstantTable2.ConstantKeyValue(9)
        Gam2 = ConstantTable2.ConstantKeyValue(9)
        With Prop
            .Power = VVs(1, i)
            .Alpha = VVs(2, i)
            .N = VVs(3, i)
            .NBase = VVs(4, i)
            ' ReDim without Preserve discards the earlier PSet; slots 0 to 4 stay zero because
            ' rows 1 to 4 fill the named fields.
            ReDim .PSet(.MaxSets)
            j = Prop.MaxSets
            k = 5
            Do While k <= j
                .PSet(k) = VVs(k, i)
                k += 1
            Loop
            ' The rows at ConstantHashValue(26) and (68) hold SD and DU here, but M and ICC in
            ' PowerCalculator22. Their meaning depends on which reader is used.
            .SD = VVs(ConstantTable2.ConstantHashValue(26), i)
            .DU = VVs(ConstantTable2.ConstantHashValue(68), i)
            .DL = VVs(ConstantTable2.ConstantHashValue(102), i)
        End With

    End Sub
#End Region

    '================================================================================================================
    Private Sub FindMinimum(ByRef Values As Double(), ByRef LastIndex As Integer, ByRef Tmin As Double)
        '---------------------------------------------------------------------------------
        ' Finds Min
        '---------------------------------------------------------------------------------
        Dim LastOne As Integer
        Dim K As Integer

        ' Tmin starts at a table constant and stays there if no later entry is smaller; indices 0
        ' and 1 are skipped, and LastIndex below 2 skips the loop.
        Tmin = ConstantTable2.ConstantKeyValue(0)
        LastOne = LastIndex
        For K = 2 To LastOne
            If Values(K) < Tmin Then
                Tmin = Values(K)
            End If
        Next K
    End Sub
    '================================================================================================================
    Private Sub NextTrialValue(ByRef Iter As Integer, ByRef Lower As Double, ByRef Upper As Double, ByRef Trial As Double)
        '---------------------------------------------------------------------------------
        ' Picks the next trial value between the lower and upper bounds
        '---------------------------------------------------------------------------------
        Dim Count As Integer
        Dim Gap As Double

        ' The first call after the caller zeroes Iter returns a fixed starting trial and ignores
        ' the bounds.
        Iter = Iter + 1
        Count = Iter
        If Count = 1 Then
            Trial = ConstantTable2.ConstantKeyValue(19)
            Return
        End If
        Gap = Upper - Lower
        ' An empty or inverted interval restarts at Upper with a fixed gap, so the search can move
        ' past Upper.
        If Gap <= ConstantTable2.ConstantKeyValue(0) Then
            Lower = Upper
            Gap = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Wider gaps step from Lower by the gap times a factor chosen by its width; Fix truncates
        ' toward zero, so trials are whole numbers.
        If Gap > ConstantTable2.ConstantKeyValue(42) Then
            Trial = Fix(Lower + Gap * ConstantTable2.ConstantKeyValue(43))
        ElseIf Gap > ConstantTable2.ConstantKeyValue(44) Then
            Trial = Fix(Lower + Gap * ConstantTable2.ConstantKeyValue(45))
        ElseIf Gap > ConstantTable2.ConstantKeyValue(46) Then
            Trial = Fix(Lower + Gap * ConstantTable2.ConstantKeyValue(47))
        Else
            Trial = Fix((Lower + Upper) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub

End Module
