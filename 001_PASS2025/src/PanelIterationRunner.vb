''' <summary>
''' Searches for the smallest N, stepping upward from a start point derived from a standardized
''' statistic, at which an interval width and a limit both meet their targets, giving up after Max_N
''' iterations. EquivalencePowerCalculator supplies the statistic that sets the start, and
''' PowerCalculator10 evaluates the width and then the bounds at each N. Every result goes back
''' through the ByRef parameters. On success Power comes from a binomial or hypergeometric CDF at
''' the final Crit; on failure the outputs get the ConstantKeyValue(9) marker.
''' </summary>
Module PanelIterationRunner

    Private Sub SearchSampleSize(ByRef Prop_Null As Double, ByRef Prop_Alt As Double, ByRef Width_Target As Double, ByRef Limit_Target As Double, ByRef Max_N As Double, ByRef N As Double, ByRef Crit As Double, ByRef Power As Double, ByRef Limit As Double, ByRef Frm As PASS_2025.PanelFrm)
        Dim Upper_Bound As Double = 0, Lower_Est As Double = 0, Estimate As Double = 0, Width As Double = 0
        Dim PropInfo As PowerTypes.PassProp1Type
        Dim Z_Stat As Double = 0
        Dim Iter As Integer = 0
        PropInfo.AltHypo = CType(ConstantTable2.ConstantHashValue(1), PASS_2025.Enums._AltHypo)
        PropInfo.PopN = ConstantTable2.ConstantKeyValue(5)
        ' The search runs only when the two proportions differ and both lie strictly between
        ' ConstantKeyValue(5) and ConstantKeyValue(0). Otherwise N, Crit, Limit and Power keep the
        ' values the caller passed in.
        If Prop_Null <> Prop_Alt And Prop_Null > ConstantTable2.ConstantKeyValue(5) And Prop_Alt > ConstantTable2.ConstantKeyValue(5) And Prop_Alt < ConstantTable2.ConstantKeyValue(0) And Prop_Null < ConstantTable2.ConstantKeyValue(0) Then
            Dim Found As Integer
            Dim Start_N As Double
            EquivalencePowerCalculator.ComputeStandardizedStatistic(Z_Stat, Prop_Null, Prop_Alt, Width_Target, Limit_Target, ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantKeyValue(5))
            ' Capping the statistic at GlobalState.Max_Z also caps the starting N computed from
            ' it.
            If Z_Stat > GlobalState.Max_Z Then
                Z_Stat = GlobalState.Max_Z
            End If
            Start_N = Int(ConstantTable2.ConstantKeyValue(83) * Z_Stat) - ConstantTable2.ConstantKeyValue(0)
            If Start_N < ConstantTable2.ConstantKeyValue(0) Then
                Start_N = ConstantTable2.ConstantKeyValue(0)
            End If
            Iter = ConstantTable2.ConstantHashValue(0)
            ' N starts one step below Start_N because the loop adds the step before its first
            ' evaluation, so the first N tested equals Start_N.
            N = Start_N - ConstantTable2.ConstantKeyValue(0)
            Found = ConstantTable2.ConstantHashValue(0)
            Do
                Iter = Iter + ConstantTable2.ConstantHashValue(1)
                N = N + ConstantTable2.ConstantKeyValue(0)
                ' A progress note with the current N is written to the form every
                ' ConstantHashValue(158) iterations.
                If Iter Mod ConstantTable2.ConstantHashValue(158) = 0 Then
                    RichTextFormatter.InsertTaggedText(Frm.RichTextBox_Notes, StringTable.GetString(1301635) & CStr(N))
                    WindowHelpers.HighlightSelectionRed()
                End If
                PowerCalculator10.ComputeIntervalBound(Width_Target, Width, N, Prop_Null, Crit, Estimate, Lower_Est, PropInfo)
                ' Limit is computed and compared only after the width is within
                ' GlobalState.Width_Tolerance of Width_Target. ComputeConfidenceBounds relies on
                ' the Crit, Estimate and Lower_Est that ComputeIntervalBound has just set for this
                ' N.
                If Not (Width - Width_Target > GlobalState.Width_Tolerance) Then
                    PowerCalculator10.ComputeConfidenceBounds(Prop_Null, Prop_Alt, N, Crit, Estimate, Lower_Est, Limit, Upper_Bound, PropInfo)
                    If Not (Limit - Limit_Target > ConstantTable2.ConstantKeyValue(5)) Then
                        Found = ConstantTable2.ConstantHashValue(1)
                    End If
                End If
            Loop While Iter < Max_N And Found = ConstantTable2.ConstantHashValue(0)
            ' Max_N caps the number of iterations, not N itself, so the largest N tried depends on
            ' Start_N.
            If Found = 0 Then
                ' When no N qualifies, all four outputs get the marker and Power is not computed.
                N = ConstantTable2.ConstantKeyValue(9)
                Crit = ConstantTable2.ConstantKeyValue(9)
                Limit = ConstantTable2.ConstantKeyValue(9)
                Power = ConstantTable2.ConstantKeyValue(9)
                Exit Sub
            End If
            Power = ConstantTable2.ConstantKeyValue(0) - Interpolation.BinomialOrHypergeometricCdf(Crit, N, Prop_Null, PropInfo.PopN)
        End If
    End Sub

End Module
