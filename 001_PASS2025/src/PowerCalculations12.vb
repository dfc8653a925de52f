''' <summary>
''' Routines that compute the power of comparing each treatment group against group 1 under an
''' adjusted alpha, plus helpers for stepping through trial sizes. LoadScenario reads one column of
''' a value grid into the detail record mcpd and resets the iteration counters. BonferroniMC then
''' fills group labels and P values and writes one power entry per group, while oneMC does the same
''' for the single group col. FindMinP and ScaleConvert share the IterCount that LoadScenario
''' resets, and each ScaleConvert call advances it. All results pass back through the ByRef records;
''' mcp.T(0) is overwritten for each group, so only mcpd.PowerCalc keeps every group's power.
''' </summary>
Module PowerCalculations12
    ''' <summary>
    ''' Copies column col of values into mcpd. Row 1 and the rows chosen by the ConstantHashValue
    ''' calls map to the named fields.
    ''' </summary>
    Private Sub LoadScenario(ByRef IterCount As Integer, ByRef StepCount As Integer, ByRef col As Integer, ByRef LastLow As Double, ByRef LastHigh As Double, ByRef mcpd As PowerTypes.MCcntlPropDetailType, ByRef values(,) As Double)
        Dim k As Integer

        ' The counters and the LastLow/LastHigh bounds start fresh, so ScaleConvert's first call
        ' after this takes its fixed starting branch.
        IterCount = 0
        StepCount = 0
        LastLow = ConstantTable2.ConstantKeyValue(9)
        LastHigh = ConstantTable2.ConstantKeyValue(9)
        mcpd.Power = values(1, col)
        mcpd.Alpha = values(ConstantTable2.ConstantHashValue(2), col)
        mcpd.NBase = values(ConstantTable2.ConstantHashValue(7), col)
        mcpd.N = values(ConstantTable2.ConstantHashValue(12), col)
        ' ReDim without Preserve gives a new zero-filled array. PSet entries below the loop's
        ' start index therefore stay zero, and each copied entry keeps the same index as its row
        ' in values.
        ReDim mcpd.PSet(mcpd.MaxSets)
        For k = ConstantTable2.ConstantHashValue(15) To mcpd.MaxSets
            mcpd.PSet(k) = values(k, col)
        Next k
        mcpd.SD = values(ConstantTable2.ConstantHashValue(26), col)
        mcpd.NIM = values(ConstantTable2.ConstantHashValue(68), col)
    End Sub
    ''' <summary>
    ''' Computes power for every group from the one at index ConstantHashValue(2) up to NumGroups,
    ''' each compared with group 1. Each result goes into mcpd.PowerCalc; mcp.T(0) ends up holding
    ''' the last group's trial.
    ''' </summary>
    Private Sub BonferroniMC(ByRef mcp As PowerTypes.MCcntlPropType, ByRef mcpd As PowerTypes.MCcntlPropDetailType)
        'build list arrays showing group names and sample sizes.
        Dim ind As Integer
        Dim setv As Integer
        Dim i As Integer
        Dim jx As Integer

        ind = ConstantTable2.ConstantHashValue(15)
        ' ComputeNiDistribution fills mcpd from ind, which is set to the first PSet row. The Ni
        ' sizes summed below are read only after this call.
        Call ButtonSetLoader.ComputeNiDistribution(ind, mcpd)

        ' N is rebuilt as the constant at key 5 plus Ni(1) through Ni(NumGroups).
        mcpd.N = ConstantTable2.ConstantKeyValue(5)
        For i = 1 To mcpd.NumGroups
            mcpd.N = mcpd.N + mcpd.Ni(i)
        Next i

        Dim Grp(ConstantTable2.ConstantHashValue(31) - 1) As String

        ' Arrays are reference types, so GrpName and Grp are the same array, and the assignments
        ' below fill GrpName.
        Dim GrpName As String() = Grp
        Grp(0) = ""
        Grp(1) = StringTable.GetString(354939)
        Grp(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(355006)
        Grp(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(354998)
        Grp(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(354954)
        Grp(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(354956)
        Grp(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(354946)
        Grp(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(354948)
        Grp(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(354950)
        Grp(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(355057)
        Grp(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(355075)
        Grp(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(355184)

        'put out the samplesize , group name, and P vector
        setv = -1
        ind = 0
        Dim a As Integer
        ReDim mcpd.SetLab(mcpd.NumGroups)
        ReDim mcpd.Gcnt(mcpd.NumGroups)
        ReDim mcpd.P(mcpd.NumGroups)
        ' Each set jx contributes NGroups(jx) consecutive groups. The n-th set visited takes name
        ' n from the array, and ind runs across all sets, so P, SetLab and Gcnt line up by group.
        For jx = ConstantTable2.ConstantHashValue(15) To mcpd.MaxSets
            setv = setv + 1
            If mcpd.NGroups(jx) > 1 Then
                ' MultipleTreatmentSets is not reset here, so it adds onto whatever count mcpd
                ' already holds.
                mcpd.MultipleTreatmentSets = mcpd.MultipleTreatmentSets + 1
            End If
            Dim numkt As Integer
            numkt = mcpd.NGroups(jx)
            For a = 1 To numkt
                ind = ind + 1
                mcpd.P(ind) = mcpd.PSet(jx)
                mcpd.SetLab(ind) = GrpName(setv + 1)
                If mcpd.NGroups(jx) > 1 Then
                    ' With three groups in a set, the labels become name1, name2, name3; a single
                    ' group keeps the bare name.
                    mcpd.SetLab(ind) = mcpd.SetLab(ind) + a.ToString
                End If
                mcpd.Gcnt(ind) = mcpd.NGroups(jx)
            Next a
        Next jx

        'calculate critical t based on bonforroni adjusted alpha
        Dim sep As Double
        Dim udw As Integer
        ' ReDim without Preserve discards earlier PowerCalc values, so each call rewrites all
        ' groups.
        ReDim mcpd.PowerCalc(mcpd.NumGroups)
        Select Case mcp.BonferroniOption
            Case BonferroniType.None
                mcp.AdjAlpha = mcpd.Alpha
            Case BonferroniType.Number_of_tests
                ' Example: Alpha 0.05 with 5 groups gives 0.05 / 4 = 0.0125. NumGroups = 1 would
                ' divide by zero.
                mcp.AdjAlpha = mcpd.Alpha / (mcpd.NumGroups - 1)
            Case BonferroniType.User_Value
                mcp.AdjAlpha = mcpd.Alpha / mcp.BonferroniValue
        End Select
        mcpd.AdjAlpha = mcp.AdjAlpha
        ' sep is the tail probability passed to StudentTQuantile. The less-than case uses its
        ' complement, and the two-sided case splits AdjAlpha over Sides.
        Select Case mcp.AltHypo
            Case AlternativeHypothesis.GreaterThan
                sep = mcpd.AdjAlpha
            Case AlternativeHypothesis.LessThan
                sep = ConstantTable2.ConstantKeyValue(0) - mcpd.AdjAlpha
            Case AlternativeHypothesis.NotEqualTo
                sep = mcpd.AdjAlpha / mcpd.Sides
        End Select


        For udw = ConstantTable2.ConstantHashValue(2) To mcpd.NumGroups
            Dim c1 As Double
            Dim alph2 As Double
            Dim ks As Double
            Dim testT As Double
            Dim NumSE As Double
            Dim ui As Double
            Dim Mi As Double
            Dim Nt As Double
            Dim bb As Integer
            c1 = mcpd.P(1)
            Dim ivx As Double
            Dim ivy As Double
            ivx = mcpd.Ni(1)
            Mi = mcpd.Ni(udw)
            ivy = mcpd.NIM
            ' Standard error of the difference between group udw and group 1, using the pooled SD
            ' and the constant at key 0 over each size.
            NumSE = mcpd.SD * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / Mi + ConstantTable2.ConstantKeyValue(0) / ivx)
            ' Degrees of freedom are the two sizes combined less the constant at key 8.
            Nt = ivx + Mi - ConstantTable2.ConstantKeyValue(8)
            ui = mcpd.P(udw)

            ' The standardized gap of group udw over group 1's P shifted by NIM. It serves as the
            ' noncentrality below.
            testT = (ui - (c1 + ivy)) / NumSE
            'Calculate the critical value for the null hypothesis
            ks = ApproximationMath.StudentTQuantile(sep, Nt)

            ' Power is computed only when ForceApprox or CalcApproxPower is set (bb = 0).
            ' Otherwise bb = 1 and the entries get the constant at key 9.
            If mcp.ForceApprox Or mcp.CalcApproxPower Then
                bb = 0
            Else
                bb = 1
            End If
            If bb = 0 Then
                mcp.ApproxUsedForExact = 1
                Select Case mcp.AltHypo
                    Case 1 'greater than
                        ' Algebraically alph2 = (ks*NumSE - d)/NumSE + d/NumSE = ks, so the CDF is
                        ' evaluated at the critical value. The greater-than case takes that CDF as
                        ' power and beta as its complement.
                        alph2 = (ks * NumSE - (ui - (c1 + ivy))) / NumSE + testT
                        mcp.T(0).PowerTrial = ApproximationMath.NoncentralTCdf(alph2, Nt, testT)
                        mcp.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - mcp.T(0).PowerTrial
                    ' The less-than case reverses the roles: the CDF is beta and power is its
                    ' complement. An AltHypo value matching neither case leaves the earlier
                    ' PowerTrial in mcp.T(0), and that value is copied into PowerCalc.
                    Case ConstantTable2.ConstantHashValue(2) 'less than
                        alph2 = (ks * NumSE - (ui - (c1 + ivy))) / NumSE + testT
                        mcp.T(0).BetaTrial = ApproximationMath.NoncentralTCdf(alph2, Nt, testT)
                        mcp.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(0) - mcp.T(0).BetaTrial
                End Select
                mcp.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)

                mcpd.PowerCalc(udw) = mcp.T(0).PowerTrial
            Else
                ' Without the approximation, power, beta and actual alpha all take the constant at
                ' key 9.
                mcp.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
                mcp.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(9)
                mcp.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
                mcpd.PowerCalc(udw) = mcp.T(0).PowerTrial
            End If
        Next udw
    End Sub
    ''' <summary>
    ''' Computes power for a single group col against group 1, repeating the labeling and alpha
    ''' adjustment of BonferroniMC. It neither calls ComputeNiDistribution nor resizes PowerCalc, so
    ''' Ni must be filled and PowerCalc must already reach index col.
    ''' </summary>
    Private Sub oneMC(ByRef col As Integer, ByRef mcp As PowerTypes.MCcntlPropType, ByRef mcpd As PowerTypes.MCcntlPropDetailType)
        Dim defsiz(ConstantTable2.ConstantHashValue(31) - 1) As String
        defsiz(0) = ""
        defsiz(1) = StringTable.GetString(353977)
        defsiz(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(360368)
        defsiz(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(360364)
        defsiz(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(360366)
        defsiz(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(360356)
        defsiz(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(360358)
        defsiz(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(358633)
        defsiz(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(358822)
        defsiz(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(357607)
        defsiz(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(357695)
        defsiz(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(357686)

        'put out the samplesize and group name and power vector
        Dim testT As Double
        Dim ks As Double
        Dim NumSE As Double
        Dim ui As Double
        Dim Mi As Double
        Dim Nt As Double
        Dim bb As Integer
        ' N here counts only the two groups being compared.
        mcpd.N = mcpd.Ni(1) + mcpd.Ni(col)
        Dim i As Integer
        Dim ind As Integer
        ReDim mcpd.P(mcpd.NumGroups)
        ReDim mcpd.SetLab(mcpd.NumGroups)
        ReDim mcpd.Gcnt(mcpd.NumGroups)
        Dim jx As Integer
        Dim setv As Integer
        setv = -1
        ind = 0
        ' Same set-to-group expansion as in BonferroniMC: ind advances once per group, and labels
        ' get a number suffix only in sets with more than one group.
        For jx = ConstantTable2.ConstantHashValue(15) To mcpd.MaxSets
            setv = setv + 1
            If mcpd.NGroups(jx) > 1 Then
                mcpd.MultipleTreatmentSets = mcpd.MultipleTreatmentSets + 1
            End If
            For i = 1 To mcpd.NGroups(jx)
                ind = ind + 1
                mcpd.P(ind) = mcpd.PSet(jx)
                mcpd.SetLab(ind) = defsiz(setv + 1)
                If mcpd.NGroups(jx) > 1 Then
                    mcpd.SetLab(ind) = mcpd.SetLab(ind) + i.ToString
                End If
                mcpd.Gcnt(ind) = mcpd.NGroups(jx)
            Next i
        Next jx

        Dim c1 As Double
        Dim alph2 As Double
        Dim sep As Double
        'calculate critical t based on bonforroni adjusted alpha
        Select Case mcp.BonferroniOption
            Case BonferroniType.None
                mcp.AdjAlpha = mcpd.Alpha
            Case BonferroniType.Number_of_tests
                mcp.AdjAlpha = mcpd.Alpha / (mcpd.NumGroups - 1)
            Case BonferroniType.User_Value
                mcp.AdjAlpha = mcpd.Alpha / mcp.BonferroniValue
        End Select
        mcpd.AdjAlpha = mcp.AdjAlpha
        alph2 = ApproximationMath.StandardNormalQuantile(mcp.AdjAlpha / mcpd.Sides)
        Select Case mcp.AltHypo
            Case AlternativeHypothesis.GreaterThan
                sep = mcpd.AdjAlpha
            Case AlternativeHypothesis.LessThan
                sep = ConstantTable2.ConstantKeyValue(0) - mcpd.AdjAlpha
            Case AlternativeHypothesis.NotEqualTo
                sep = mcpd.AdjAlpha / mcpd.Sides
        End Select

        c1 = mcpd.P(1)

        Dim ivx As Double
        Dim ivy As Double
        ivx = mcpd.Ni(1)
        ' Group col takes the place of the loop index used in BonferroniMC.
        Mi = mcpd.Ni(col)
        ivy = mcpd.NIM
        NumSE = mcpd.SD * System.Math.Sqrt(ConstantTable2.ConstantKeyValue(0) / Mi + ConstantTable2.ConstantKeyValue(0) / ivx)
        Nt = ivx + Mi - ConstantTable2.ConstantKeyValue(8)
        ui = mcpd.P(col)

        testT = (ui - (c1 + ivy)) / NumSE
        ks = ApproximationMath.StudentTQuantile(sep, Nt)

        If mcp.ForceApprox Or mcp.CalcApproxPower Then
            bb = 0
        Else
            bb = 1
        End If
        If bb = 0 Then
            mcp.ApproxUsedForExact = 1
            Select Case mcp.AltHypo
                Case AlternativeHypothesis.GreaterThan
                    alph2 = (ks * NumSE - (ui - (c1 + ivy))) / NumSE + testT
                    mcp.T(0).PowerTrial = ApproximationMath.NoncentralTCdf(alph2, Nt, testT)
                    mcp.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(0) - mcp.T(0).PowerTrial
                Case ConstantTable2.ConstantHashValue(2)
                    alph2 = (ks * NumSE - (ui - (c1 + ivy))) / NumSE + testT
                    mcp.T(0).BetaTrial = ApproximationMath.NoncentralTCdf(alph2, Nt, testT)
                    mcp.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(0) - mcp.T(0).BetaTrial
            End Select
            mcp.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)

            ' The result is stored only at index col; other PowerCalc entries are left unchanged.
            mcpd.PowerCalc(col) = mcp.T(0).PowerTrial
        Else
            mcp.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
            mcp.T(0).BetaTrial = ConstantTable2.ConstantKeyValue(9)
            mcp.T(0).ActAlpha = ConstantTable2.ConstantKeyValue(9)
            mcpd.PowerCalc(col) = mcp.T(0).PowerTrial
        End If
    End Sub
    ''' <summary>
    ''' Returns in MinP the smallest pvec entry from index ConstantHashValue(2) through numgrp.
    ''' </summary>
    Private Sub FindMinP(ByRef pvec() As Double, ByRef numgrp As Integer, ByRef MinP As Double)
        Dim x As Integer

        ' The search starts from the constant at key 0. If no entry is below it, or numgrp is
        ' below the start index, MinP stays at that constant.
        MinP = ConstantTable2.ConstantKeyValue(0)
        For x = ConstantTable2.ConstantHashValue(2) To numgrp
            If pvec(x) < MinP Then MinP = pvec(x)
        Next x
    End Sub
    ''' <summary>
    ''' Produces the next trial size from the current lower value MinP and the target DesNSE,
    ''' counting each call in IterCount.
    ''' </summary>
    Private Sub ScaleConvert(ByRef IterCount As Integer, ByRef MinP As Double, ByRef DesNSE As Double, ByRef TrialN As Double)
        Dim iterNo As Integer
        Dim span As Double

        IterCount = IterCount + 1
        iterNo = IterCount
        ' The first call ignores MinP and DesNSE and returns the fixed start from key 19.
        If iterNo = 1 Then
            TrialN = ConstantTable2.ConstantKeyValue(19)
            Return
        End If
        span = DesNSE - MinP
        ' If the target is not above MinP, the caller's MinP is overwritten with DesNSE (ByRef),
        ' and span is reset to the constant at key 5.
        If span <= ConstantTable2.ConstantKeyValue(0) Then
            MinP = DesNSE
            span = ConstantTable2.ConstantKeyValue(5)
        End If
        ' Thresholds are tested from key 42 downward, and the first match sets the step fraction.
        ' Fix truncates toward zero, for example Fix(12.7) = 12 and Fix(-3.4) = -3.
        If span > ConstantTable2.ConstantKeyValue(42) Then
            TrialN = Fix(MinP + span * ConstantTable2.ConstantKeyValue(43))
        ElseIf span > ConstantTable2.ConstantKeyValue(44) Then
            TrialN = Fix(MinP + span * ConstantTable2.ConstantKeyValue(45))
        ElseIf span > ConstantTable2.ConstantKeyValue(46) Then
            TrialN = Fix(MinP + span * ConstantTable2.ConstantKeyValue(47))
        Else
            ' For the smallest spans, the next size is the truncated value of MinP plus DesNSE
            ' divided by the constant at key 8.
            TrialN = Fix((MinP + DesNSE) / ConstantTable2.ConstantKeyValue(8))
        End If
    End Sub
End Module
