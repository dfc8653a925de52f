' Fills staged spending arrays and per-drift boundary data for a series of stages held in LookType
' records. ComputeStageIncrements turns a lower and an upper spending setup into cumulative and
' per-stage amounts: it carries the prior cumulative value through skipped stages, then overwrites
' the upper side for the first numFixed stages. ComputeLookBoundaries goes through each look from
' ConstantHashValue(0) to NumStagesData. It fills cumulative spending for looks and spentLooks,
' copies drift settings from the first look to later ones and allocates per-delta arrays. It then
' either hands those arrays to RunSolverPass or builds effective bounds from entered Z values, and
' finally derives AlphaNom and a running PowerSpend. Stage arrays are indexed from
' ConstantHashValue(1) up to the stage count and are changed in place.
Partial Friend Module BoundaryCalculator
    ''' <summary>
    ''' Runs the lower side fully, then the upper side, then the fixed-stage override of the upper
    ''' side. The caller's arrays are written in place, so each Cum and Inc array and each infoProps
    ''' and FuncCustom array must reach index numStages, and each skip list must reach its
    ''' NumSkipped count.
    ''' </summary>
    Public Sub ComputeStageIncrements(ByRef lowerFuncId As Integer, ByRef lowerFuncParm As Double, ByRef lowerFuncCustom() As Double, ByRef upperFuncId As Integer, ByRef upperFuncParm As Double, ByRef upperFuncCustom() As Double, ByRef numStages As Integer, ByRef lowerNumSkipped As Integer, ByRef lowerSkipped() As Integer, ByRef upperNumSkipped As Integer, ByRef upperSkipped() As Integer, ByRef numFixed As Integer, ByRef lowerLevel As Double, ByRef upperLevel As Double, ByRef spendScale As Double, ByRef infoProps() As Double, ByRef lowerSpentCum() As Double, ByRef upperSpentCum() As Double, ByRef lowerSpentInc() As Double, ByRef upperSpentInc() As Double, ByRef minSpent As Double)
        Dim stage As Integer
        ' Holds ConstantHashValue(1) when the current stage is found in the skip list and
        ' ConstantHashValue(0) otherwise. It is shared by both loops and is reset only when a skip
        ' list is non-empty.
        Dim isSkipped As Integer
        For stage = ConstantTable2.ConstantHashValue(1) To numStages Step ConstantTable2.ConstantHashValue(1)
            ' With an empty lower skip list every stage takes the ComputeSpentFraction path below.
            If lowerNumSkipped > ConstantTable2.ConstantHashValue(0) Then
                isSkipped = ConstantTable2.ConstantHashValue(0)
                ' Linear search of the skip list; it stops at the first match, so a stage listed
                ' twice counts once.
                For skip As Integer = ConstantTable2.ConstantHashValue(1) To lowerNumSkipped Step ConstantTable2.ConstantHashValue(1)
                    If stage = lowerSkipped(skip) Then
                        isSkipped = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                Next
                ' A skipped stage repeats the previous cumulative value, which makes its increment
                ' the difference of two equal values. A skipped first stage has no predecessor and
                ' starts from ConstantKeyValue(5).
                If isSkipped = ConstantTable2.ConstantHashValue(1) Then
                    If stage > ConstantTable2.ConstantHashValue(1) Then
                        lowerSpentCum(stage) = lowerSpentCum(stage - ConstantTable2.ConstantHashValue(1))
                    Else
                        lowerSpentCum(stage) = ConstantTable2.ConstantKeyValue(5)
                    End If
                Else
                    ' Only stages outside the skip list get a fresh value from the spending
                    ' function for their info proportion.
                    lowerSpentCum(stage) = ComputeSpentFraction(lowerFuncId, spendScale, lowerLevel, infoProps(stage), lowerFuncParm, lowerFuncCustom(stage))
                End If
            Else
                lowerSpentCum(stage) = ComputeSpentFraction(lowerFuncId, spendScale, lowerLevel, infoProps(stage), lowerFuncParm, lowerFuncCustom(stage))
            End If
            ' Scaling is applied only to freshly computed values. A carried-over value was already
            ' scaled at the earlier stage, and scaling it again here would count spendScale twice.
            If lowerNumSkipped = ConstantTable2.ConstantHashValue(0) Or isSkipped <> ConstantTable2.ConstantHashValue(1) Then
                lowerSpentCum(stage) = spendScale * lowerSpentCum(stage)
            End If
            ' The first stage's increment is its whole cumulative value; later ones are
            ' differences. For example, cumulative values 0.010 then 0.025 give increments 0.010
            ' and 0.015.
            If stage = ConstantTable2.ConstantHashValue(1) Then
                lowerSpentInc(stage) = lowerSpentCum(ConstantTable2.ConstantHashValue(1))
            Else
                lowerSpentInc(stage) = lowerSpentCum(stage) - lowerSpentCum(stage - ConstantTable2.ConstantHashValue(1))
            End If
            ' Only values outside the range ConstantKeyValue(5) to ConstantKeyValue(0) are passed
            ' through MinDouble and then MaxDouble. Values inside it are left as they are.
            If lowerSpentInc(stage) < ConstantTable2.ConstantKeyValue(5) Or lowerSpentInc(stage) > ConstantTable2.ConstantKeyValue(0) Then
                lowerSpentInc(stage) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), lowerSpentInc(stage))
                lowerSpentInc(stage) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), lowerSpentInc(stage))
            End If
            ' Increments under minSpent are replaced by ConstantKeyValue(5). The cumulative array
            ' is not touched, so the increments may no longer add up to the cumulative total.
            If lowerSpentInc(stage) < minSpent Then
                lowerSpentInc(stage) = ConstantTable2.ConstantKeyValue(5)
            End If
        Next
        ' The upper side mirrors the lower loop step for step, using the upper function, level and
        ' skip list.
        For stage = ConstantTable2.ConstantHashValue(1) To numStages Step ConstantTable2.ConstantHashValue(1)
            If upperNumSkipped > ConstantTable2.ConstantHashValue(0) Then
                isSkipped = ConstantTable2.ConstantHashValue(0)
                For skip As Integer = ConstantTable2.ConstantHashValue(1) To upperNumSkipped Step ConstantTable2.ConstantHashValue(1)
                    If stage = upperSkipped(skip) Then
                        isSkipped = ConstantTable2.ConstantHashValue(1)
                        Exit For
                    End If
                Next
                If isSkipped = ConstantTable2.ConstantHashValue(1) Then
                    If stage > ConstantTable2.ConstantHashValue(1) Then
                        upperSpentCum(stage) = upperSpentCum(stage - ConstantTable2.ConstantHashValue(1))
                    Else
                        upperSpentCum(stage) = ConstantTable2.ConstantKeyValue(5)
                    End If
                Else
                    upperSpentCum(stage) = ComputeSpentFraction(upperFuncId, spendScale, upperLevel, infoProps(stage), upperFuncParm, upperFuncCustom(stage))
                End If
            Else
                upperSpentCum(stage) = ComputeSpentFraction(upperFuncId, spendScale, upperLevel, infoProps(stage), upperFuncParm, upperFuncCustom(stage))
            End If
            If upperNumSkipped = ConstantTable2.ConstantHashValue(0) Or isSkipped <> ConstantTable2.ConstantHashValue(1) Then
                upperSpentCum(stage) = spendScale * upperSpentCum(stage)
            End If
            If stage = ConstantTable2.ConstantHashValue(1) Then
                upperSpentInc(stage) = upperSpentCum(ConstantTable2.ConstantHashValue(1))
            Else
                upperSpentInc(stage) = upperSpentCum(stage) - upperSpentCum(stage - ConstantTable2.ConstantHashValue(1))
            End If
            If upperSpentInc(stage) < ConstantTable2.ConstantKeyValue(5) Or upperSpentInc(stage) > ConstantTable2.ConstantKeyValue(0) Then
                upperSpentInc(stage) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), upperSpentInc(stage))
                upperSpentInc(stage) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), upperSpentInc(stage))
            End If
            If upperSpentInc(stage) < minSpent Then
                upperSpentInc(stage) = ConstantTable2.ConstantKeyValue(5)
            End If
        Next
        ' Fixed stages override the upper side after it has been computed. Increments are
        ' recomputed for every stage, not just the fixed ones, because stage numFixed plus one
        ' takes its difference from a predecessor that has just changed.
        If numFixed > ConstantTable2.ConstantHashValue(0) Then
            For stage = ConstantTable2.ConstantHashValue(1) To numStages Step ConstantTable2.ConstantHashValue(1)
                If stage <= numFixed Then
                    ' Each fixed stage's cumulative value is reset to ConstantKeyValue(5) and
                    ' scaled like a computed value.
                    upperSpentCum(stage) = ConstantTable2.ConstantKeyValue(5)
                    upperSpentCum(stage) = spendScale * upperSpentCum(stage)
                End If
                If stage = ConstantTable2.ConstantHashValue(1) Then
                    upperSpentInc(stage) = upperSpentCum(ConstantTable2.ConstantHashValue(1))
                Else
                    upperSpentInc(stage) = upperSpentCum(stage) - upperSpentCum(stage - ConstantTable2.ConstantHashValue(1))
                End If
                If upperSpentInc(stage) < ConstantTable2.ConstantKeyValue(5) Or upperSpentInc(stage) > ConstantTable2.ConstantKeyValue(0) Then
                    upperSpentInc(stage) = NumericHelpers.MinDouble(ConstantTable2.ConstantKeyValue(0), upperSpentInc(stage))
                    upperSpentInc(stage) = NumericHelpers.MaxDouble(ConstantTable2.ConstantKeyValue(5), upperSpentInc(stage))
                End If
                If upperSpentInc(stage) < minSpent Then
                    upperSpentInc(stage) = ConstantTable2.ConstantKeyValue(5)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' boundSide picks the sign convention for placeholder bounds. looks and spentLooks are
    ''' parallel arrays indexed by look, and fixedCounts gives each look its number of fixed stages.
    ''' frame is only passed on to RunSolverPass.
    ''' </summary>
    Public Sub ComputeLookBoundaries(ByRef boundSide As Integer, ByRef looks() As LookType, ByRef spentLooks() As LookType, ByRef fixedCounts() As Integer, ByRef frame As PASS_2025.PanelFrm)
        ' Allocated only when a look has fixed stages. It keeps the spentLooks cumulative values
        ' from before the fixed-stage adjustment, which the redistribution formula needs.
        Dim unadjustedCum() As Double = Nothing
        Dim solverStart As Double = 0
        Dim solverLimit As Integer = 0
        Dim solverLow As Double = 0
        Dim solverOut As Double = 0
        Dim solverHigh As Double = 0
        ' Stage counts come from look ConstantHashValue(0) and are used for every look.
        Dim numStages As Integer = looks(ConstantTable2.ConstantHashValue(0)).NumStages
        Dim numStagesData As Integer = looks(ConstantTable2.ConstantHashValue(0)).NumStagesData
        Dim isSkipped As Integer
        ' Magnitude used for placeholder bounds; boundSide and the branch decide its sign.
        Dim boundLimit As Double = ConstantTable2.ConstantKeyValue(20)
        For look As Integer = ConstantTable2.ConstantHashValue(0) To numStagesData Step ConstantTable2.ConstantHashValue(1)
            Dim numFixed As Integer = fixedCounts(look)
            ' Clone gives this look its own copy of the info proportions, so passing infoProps
            ' onward cannot write into InfoPropsAct.
            Dim infoProps() As Double = CType(looks(look).InfoPropsAct.Clone(), Double())
            ' Scratch array sized like the other stage arrays and handed to RunSolverPass.
            Dim stageWork(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) As Double
            ' Cumulative spending is filled only for looks whose own BoundarySpec is 0. The solver
            ' branch further down checks look ConstantHashValue(0)'s BoundarySpec instead.
            If looks(look).BE.BoundarySpec = 0 Then
                For stage As Integer = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages Step ConstantTable2.ConstantHashValue(1)
                    ' For looks, each stage gets the spending-function value and then every stage
                    ' before the last is set to ConstantKeyValue(5), so only the final stage keeps
                    ' the computed amount.
                    looks(look).BE.LoSpentCum(stage) = ComputeSpentFraction(looks(look).BE.FuncID, looks(ConstantTable2.ConstantHashValue(0)).Sides, looks(look).TestAlpha, infoProps(stage), looks(look).BE.FuncParm, looks(look).BE.FuncCustom(stage))
                    If stage < looks(ConstantTable2.ConstantHashValue(0)).NumStages Then
                        looks(look).BE.LoSpentCum(stage) = ConstantTable2.ConstantKeyValue(5)
                    End If
                    ' For spentLooks, skipped stages repeat the previous cumulative value, or
                    ' ConstantKeyValue(5) at the first stage. Unlike ComputeStageIncrements, no
                    ' scale factor is applied here.
                    If spentLooks(look).BE.NumSkipped > ConstantTable2.ConstantHashValue(0) Then
                        isSkipped = ConstantTable2.ConstantHashValue(0)
                        For skip As Integer = ConstantTable2.ConstantHashValue(1) To spentLooks(look).BE.NumSkipped Step ConstantTable2.ConstantHashValue(1)
                            If stage = spentLooks(look).BE.Skipped(skip) Then
                                isSkipped = ConstantTable2.ConstantHashValue(1)
                                Exit For
                            End If
                        Next
                        If isSkipped = ConstantTable2.ConstantHashValue(1) Then
                            If stage > ConstantTable2.ConstantHashValue(1) Then
                                spentLooks(look).BE.LoSpentCum(stage) = spentLooks(look).BE.LoSpentCum(stage - ConstantTable2.ConstantHashValue(1))
                            Else
                                spentLooks(look).BE.LoSpentCum(stage) = ConstantTable2.ConstantKeyValue(5)
                            End If
                        Else
                            spentLooks(look).BE.LoSpentCum(stage) = ComputeSpentFraction(spentLooks(look).BE.FuncID, spentLooks(ConstantTable2.ConstantHashValue(0)).Sides, spentLooks(look).TestAlpha, infoProps(stage), spentLooks(look).BE.FuncParm, spentLooks(look).BE.FuncCustom(stage))
                        End If
                    Else
                        spentLooks(look).BE.LoSpentCum(stage) = ComputeSpentFraction(spentLooks(look).BE.FuncID, spentLooks(ConstantTable2.ConstantHashValue(0)).Sides, spentLooks(look).TestAlpha, infoProps(stage), spentLooks(look).BE.FuncParm, spentLooks(look).BE.FuncCustom(stage))
                    End If
                Next
                ' The unadjusted values are copied before the loop below overwrites them.
                If numFixed > ConstantTable2.ConstantHashValue(0) Then
                    unadjustedCum = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                    For stage As Integer = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages Step ConstantTable2.ConstantHashValue(1)
                        unadjustedCum(stage) = spentLooks(look).BE.LoSpentCum(stage)
                    Next
                End If
                If numFixed > ConstantTable2.ConstantHashValue(0) Then
                    For stage As Integer = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages Step ConstantTable2.ConstantHashValue(1)
                        If stage <= numFixed Then
                            spentLooks(look).BE.LoSpentCum(stage) = ConstantTable2.ConstantKeyValue(5)
                        End If
                        If stage > numFixed And stage < looks(ConstantTable2.ConstantHashValue(0)).NumStages Then
                            ' Stages after the fixed ones and before the last are rescaled so that
                            ' what is left reaches the untouched final value. The new cum is the
                            ' adjusted previous value plus the raw increment times (final minus
                            ' adjusted previous) over (final minus raw previous). With adjusted
                            ' previous 0.02, raw previous 0.01, raw current 0.03 and final 0.05,
                            ' this gives 0.02 + 0.02 × 0.03 / 0.04 = 0.035. The right side reads
                            ' the current stage before it is overwritten and the previous stage
                            ' after it was adjusted, so the loop must go forward.
                            spentLooks(look).BE.LoSpentCum(stage) = spentLooks(look).BE.LoSpentCum(stage - ConstantTable2.ConstantHashValue(1)) + (spentLooks(look).BE.LoSpentCum(stage) - unadjustedCum(stage - ConstantTable2.ConstantHashValue(1))) * (spentLooks(look).BE.LoSpentCum(looks(ConstantTable2.ConstantHashValue(0)).NumStages) - spentLooks(look).BE.LoSpentCum(stage - ConstantTable2.ConstantHashValue(1))) / (spentLooks(look).BE.LoSpentCum(looks(ConstantTable2.ConstantHashValue(0)).NumStages) - unadjustedCum(stage - ConstantTable2.ConstantHashValue(1)))
                        End If
                    Next
                End If
                ' Three ComputeIncrementalPct calls are made per side for each stage, with a mode
                ' of ConstantHashValue(0) or ConstantHashValue(1). The final-stage cumulative is
                ' the reference for the percentage calls. LoSpentInc(stage) is the second argument
                ' of the middle call and the third of the last, so the order of the calls must be
                ' kept.
                For stage As Integer = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages Step ConstantTable2.ConstantHashValue(1)
                    ComputeIncrementalPct(ConstantTable2.ConstantHashValue(0), looks(look).BE.LoSpentPctCum(stage), looks(look).BE.LoSpentCum(stage), looks(look).BE.LoSpentCum(numStages))
                    ComputeIncrementalPct(ConstantTable2.ConstantHashValue(1), looks(look).BE.LoSpentInc(stage), looks(look).BE.LoSpentCum(stage), looks(look).BE.LoSpentCum(stage - ConstantTable2.ConstantHashValue(1)))
                    ComputeIncrementalPct(ConstantTable2.ConstantHashValue(0), looks(look).BE.LoSpentPctInc(stage), looks(look).BE.LoSpentInc(stage), looks(look).BE.LoSpentCum(numStages))
                    ComputeIncrementalPct(ConstantTable2.ConstantHashValue(0), spentLooks(look).BE.LoSpentPctCum(stage), spentLooks(look).BE.LoSpentCum(stage), spentLooks(look).BE.LoSpentCum(numStages))
                    ComputeIncrementalPct(ConstantTable2.ConstantHashValue(1), spentLooks(look).BE.LoSpentInc(stage), spentLooks(look).BE.LoSpentCum(stage), spentLooks(look).BE.LoSpentCum(stage - ConstantTable2.ConstantHashValue(1)))
                    ComputeIncrementalPct(ConstantTable2.ConstantHashValue(0), spentLooks(look).BE.LoSpentPctInc(stage), spentLooks(look).BE.LoSpentInc(stage), spentLooks(look).BE.LoSpentCum(numStages))
                Next
            End If
            ' Later looks take the delta count and report id from look ConstantHashValue(0) and
            ' get new Del arrays. Look ConstantHashValue(0) keeps its own Del array, so that array
            ' must already hold NumDels entries.
            If look > ConstantTable2.ConstantHashValue(0) Then
                looks(look).NumDels = looks(ConstantTable2.ConstantHashValue(0)).NumDels
                looks(look).iDelRptId = looks(ConstantTable2.ConstantHashValue(0)).iDelRptId
                looks(look).Del = New PowerSpendType(looks(look).NumDels + ConstantTable2.ConstantHashValue(1) - 1) {}
                spentLooks(look).NumDels = spentLooks(ConstantTable2.ConstantHashValue(0)).NumDels
                spentLooks(look).iDelRptId = spentLooks(ConstantTable2.ConstantHashValue(0)).iDelRptId
                spentLooks(look).Del = New PowerSpendType(spentLooks(look).NumDels + ConstantTable2.ConstantHashValue(1) - 1) {}
            End If
            ' The number of deltas always comes from look ConstantHashValue(0).
            For delta As Integer = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumDels Step ConstantTable2.ConstantHashValue(1)
                If look > ConstantTable2.ConstantHashValue(0) Then
                    looks(look).Drift = looks(ConstantTable2.ConstantHashValue(0)).Drift
                    looks(look).NumDels = looks(ConstantTable2.ConstantHashValue(0)).NumDels
                    spentLooks(look).Drift = spentLooks(ConstantTable2.ConstantHashValue(0)).Drift
                    spentLooks(look).NumDels = spentLooks(ConstantTable2.ConstantHashValue(0)).NumDels
                End If
                ' Each later look takes the same drift and delta for this index as the first look,
                ' so all looks are worked out for matching alternatives.
                If look > ConstantTable2.ConstantHashValue(0) Then
                    looks(look).Del(delta).Drift = looks(ConstantTable2.ConstantHashValue(0)).Del(delta).Drift
                    looks(look).Del(delta).Delta = looks(ConstantTable2.ConstantHashValue(0)).Del(delta).Delta
                    spentLooks(look).Del(delta).Drift = spentLooks(ConstantTable2.ConstantHashValue(0)).Del(delta).Drift
                    spentLooks(look).Del(delta).Delta = spentLooks(ConstantTable2.ConstantHashValue(0)).Del(delta).Delta
                End If
                ' Per-stage result arrays are made anew for every delta, so nothing from a
                ' previous delta or call remains. spentLooks gets only PD, QPos and QNeg.
                looks(look).Del(delta).PD = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                looks(look).Del(delta).PD_Beta = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                looks(look).Del(delta).QPos = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                looks(look).Del(delta).QNeg = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                looks(look).Del(delta).EffBndLow = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                looks(look).Del(delta).EffBndUp = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                spentLooks(look).Del(delta).PD = New Double(spentLooks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                spentLooks(look).Del(delta).QPos = New Double(spentLooks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                spentLooks(look).Del(delta).QNeg = New Double(spentLooks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' Solver settings are reset before each delta so every RunSolverPass call starts
                ' from the same values.
                solverStart = ConstantTable2.ConstantKeyValue(9)
                solverLimit = ConstantTable2.ConstantHashValue(158)
                solverLow = ConstantTable2.ConstantKeyValue(5)
                solverHigh = ConstantTable2.ConstantKeyValue(5)
                ' The branch follows look ConstantHashValue(0)'s BoundarySpec. When it is 0 the
                ' solver fills the bounds, PD, PD_Beta, QPos and QNeg of the current look and
                ' delta.
                If looks(ConstantTable2.ConstantHashValue(0)).BE.BoundarySpec = 0 Then
                    ' Spending setups, sides, alpha and skip data come from look
                    ' ConstantHashValue(0). Drift, infoProps, stageWork and the output arrays
                    ' belong to the current look and delta.
                    RunSolverPass(ConstantTable2.ConstantHashValue(12), looks(ConstantTable2.ConstantHashValue(0)).NumStages, spentLooks(ConstantTable2.ConstantHashValue(0)).BE.NumSkipped, spentLooks(ConstantTable2.ConstantHashValue(0)).BE.Skipped, looks(ConstantTable2.ConstantHashValue(0)).BE.FuncID, looks(ConstantTable2.ConstantHashValue(0)).BE.FuncParm, looks(ConstantTable2.ConstantHashValue(0)).BE.FuncCustom, spentLooks(ConstantTable2.ConstantHashValue(0)).BE.FuncID, spentLooks(ConstantTable2.ConstantHashValue(0)).BE.FuncParm, spentLooks(ConstantTable2.ConstantHashValue(0)).BE.FuncCustom, ConstantTable2.ConstantHashValue(0), solverStart, solverLimit, looks(ConstantTable2.ConstantHashValue(0)).TestAlpha, solverLow, spentLooks(ConstantTable2.ConstantHashValue(0)).BFE.ErrorLevel, solverOut, numFixed, looks(ConstantTable2.ConstantHashValue(0)).Sides, solverHigh, looks(look).Del(delta).Drift, spentLooks(ConstantTable2.ConstantHashValue(0)).BFE.Binding, infoProps, stageWork, looks(look).Del(delta).EffBndLow, looks(look).Del(delta).EffBndUp, looks(look).Del(delta).PD, looks(look).Del(delta).PD_Beta, looks(look).Del(delta).QPos, looks(look).Del(delta).QNeg, ConstantTable2.ConstantKeyValue(103), ConstantTable2.ConstantKeyValue(206), frame)
                Else
                    ' Otherwise the effective bounds are built stage by stage from entered Z
                    ' values, with no solver call.
                    For stage As Integer = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages Step ConstantTable2.ConstantHashValue(1)
                        isSkipped = ConstantTable2.ConstantHashValue(0)
                        If looks(ConstantTable2.ConstantHashValue(0)).BE.NumSkipped > ConstantTable2.ConstantHashValue(0) Then
                            For skip As Integer = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).BE.NumSkipped Step ConstantTable2.ConstantHashValue(1)
                                If stage = looks(ConstantTable2.ConstantHashValue(0)).BE.Skipped(skip) Then
                                    isSkipped = ConstantTable2.ConstantHashValue(1)
                                    Exit For
                                End If
                            Next
                        End If
                        ' The upper bound of every stage starts at boundLimit when boundSide
                        ' equals ConstantHashValue(1), and at -boundLimit otherwise.
                        With looks(look).Del(delta)
                            If boundSide = ConstantTable2.ConstantHashValue(1) Then
                                .EffBndUp(stage) = boundLimit
                            Else
                                .EffBndUp(stage) = -boundLimit
                            End If
                        End With
                        isSkipped = ConstantTable2.ConstantHashValue(0)
                        ' Stages selected by numFixed get -boundLimit as their lower bound
                        ' whatever boundSide is, and the entered Z values are not read for them.
                        If numFixed > ConstantTable2.ConstantHashValue(0) And If(stage > numFixed, 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                            looks(look).Del(delta).EffBndLow(stage) = -boundLimit
                        Else
                            ' Whether a stage counts as skipped depends on the skip list of
                            ' spentLooks ConstantHashValue(0); isSkipped was cleared just above.
                            If spentLooks(ConstantTable2.ConstantHashValue(0)).BE.NumSkipped > ConstantTable2.ConstantHashValue(0) Then
                                For skip As Integer = ConstantTable2.ConstantHashValue(1) To spentLooks(ConstantTable2.ConstantHashValue(0)).BE.NumSkipped Step ConstantTable2.ConstantHashValue(1)
                                    If stage = spentLooks(ConstantTable2.ConstantHashValue(0)).BE.Skipped(skip) Then
                                        isSkipped = ConstantTable2.ConstantHashValue(1)
                                        Exit For
                                    End If
                                Next
                            End If
                            With looks(look).Del(delta)
                                ' An unskipped stage takes its entered Z value, from BFE when
                                ' boundSide equals ConstantHashValue(1) and from BFH otherwise.
                                ' AlternativeHypoHold sets the sign: 1 and 2 fix opposite signs
                                ' for the two sides, and 0 chooses the sign from the final stage's
                                ' entered value. Any other value leaves the zero that the new
                                ' array was filled with.
                                If isSkipped = 0 Then
                                    If boundSide = ConstantTable2.ConstantHashValue(1) Then
                                        Select Case looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypoHold
                                            Case 0
                                                ' With hold 0 and a final BFE value above
                                                ' ConstantKeyValue(5), entered values are kept as
                                                ' they are; otherwise every stage is negated.
                                                If spentLooks(ConstantTable2.ConstantHashValue(0)).BFE.ZsEntered(looks(ConstantTable2.ConstantHashValue(0)).NumStages) > ConstantTable2.ConstantKeyValue(5) Then
                                                    .EffBndLow(stage) = spentLooks(ConstantTable2.ConstantHashValue(0)).BFE.ZsEntered(stage)
                                                Else
                                                    .EffBndLow(stage) = -spentLooks(ConstantTable2.ConstantHashValue(0)).BFE.ZsEntered(stage)
                                                End If
                                            Case 1
                                                .EffBndLow(stage) = -spentLooks(ConstantTable2.ConstantHashValue(0)).BFE.ZsEntered(stage)
                                            Case 2
                                                .EffBndLow(stage) = spentLooks(ConstantTable2.ConstantHashValue(0)).BFE.ZsEntered(stage)
                                        End Select
                                    Else
                                        Select Case looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypoHold
                                            Case 0
                                                If spentLooks(ConstantTable2.ConstantHashValue(0)).BFH.ZsEntered(looks(ConstantTable2.ConstantHashValue(0)).NumStages) < ConstantTable2.ConstantKeyValue(5) Then
                                                    .EffBndLow(stage) = -spentLooks(ConstantTable2.ConstantHashValue(0)).BFH.ZsEntered(stage)
                                                Else
                                                    .EffBndLow(stage) = spentLooks(ConstantTable2.ConstantHashValue(0)).BFH.ZsEntered(stage)
                                                End If
                                            Case 1
                                                .EffBndLow(stage) = spentLooks(ConstantTable2.ConstantHashValue(0)).BFH.ZsEntered(stage)
                                            Case 2
                                                .EffBndLow(stage) = -spentLooks(ConstantTable2.ConstantHashValue(0)).BFH.ZsEntered(stage)
                                        End Select
                                    End If
                                Else
                                    ' A skipped stage gets a placeholder lower bound whose sign is
                                    ' opposite to the one used for the upper bound above.
                                    If boundSide = ConstantTable2.ConstantHashValue(1) Then
                                        .EffBndLow(stage) = -boundLimit
                                    Else
                                        .EffBndLow(stage) = boundLimit
                                    End If
                                End If
                            End With
                        End If
                    Next
                    ' At the final stage the upper bound is set equal to the lower bound,
                    ' replacing the placeholder.
                    looks(look).Del(delta).EffBndUp(looks(ConstantTable2.ConstantHashValue(0)).NumStages) = looks(look).Del(delta).EffBndLow(looks(ConstantTable2.ConstantHashValue(0)).NumStages)
                End If
                ' AlphaNom and PowerSpend are made anew for each delta. Any stage the code below
                ' does not reach stays at zero.
                looks(look).Del(delta).PowerSpend = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                looks(look).Del(delta).AlphaNom = New Double(looks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                spentLooks(look).Del(delta).PowerSpend = New Double(spentLooks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                spentLooks(look).Del(delta).AlphaNom = New Double(spentLooks(ConstantTable2.ConstantHashValue(0)).NumStages + ConstantTable2.ConstantHashValue(1) - 1) {}
                For stage As Integer = ConstantTable2.ConstantHashValue(1) To looks(ConstantTable2.ConstantHashValue(0)).NumStages Step ConstantTable2.ConstantHashValue(1)
                    ' AlternativeHypo, not AlternativeHypoHold, picks the formula. Case 0 adds an
                    ' upper-tail term and a term on the absolute lower bound, so the lower bound's
                    ' sign does not matter. Case 1 uses only the lower bound and case 2 only the
                    ' upper one.
                    Select Case looks(ConstantTable2.ConstantHashValue(0)).AlternativeHypo
                        Case 0
                            looks(look).Del(delta).AlphaNom(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(look).Del(delta).EffBndUp(stage)) + ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Math.Abs(looks(look).Del(delta).EffBndLow(stage)))
                        Case 1
                            looks(look).Del(delta).AlphaNom(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Math.Abs(looks(look).Del(delta).EffBndLow(stage)))
                        Case 2
                            looks(look).Del(delta).AlphaNom(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(look).Del(delta).EffBndUp(stage))
                    End Select
                    ' PowerSpend is filled only on the solver path, as a running sum of QPos plus
                    ' QNeg. Per-stage sums of 0.1 and 0.2 give 0.1 and 0.3. On the entered-Z path
                    ' it stays all zeros.
                    If looks(ConstantTable2.ConstantHashValue(0)).BE.BoundarySpec = 0 Then
                        If stage = ConstantTable2.ConstantHashValue(1) Then
                            looks(look).Del(delta).PowerSpend(stage) = looks(look).Del(delta).QPos(stage) + looks(look).Del(delta).QNeg(stage)
                        Else
                            looks(look).Del(delta).PowerSpend(stage) = looks(look).Del(delta).PowerSpend(stage - ConstantTable2.ConstantHashValue(1)) + looks(look).Del(delta).QPos(stage) + looks(look).Del(delta).QNeg(stage)
                        End If
                    End If
                Next
            Next
        Next
    End Sub
End Module
