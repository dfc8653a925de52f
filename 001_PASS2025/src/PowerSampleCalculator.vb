''' <summary>
''' Builds the per-group layout of a multi-arm design and computes power for each group against
''' group 1. Treatment sets sit at indices 5 through MaxSets, and each set's NGroups count expands
''' into consecutive flat group slots that share the set's PSet value, M value and label.
''' MakeMeNbyGroup fills the flat arrays, sets the adjusted alpha by the Bonferroni option and fills
''' PowerCalc(2..NumGroups), while MakeMeNbyGroupBaseOnK redoes the layout from the existing Ni and
''' refreshes one group's entry. SearchforX loads one column of XS into a detail record, FindMinP
''' takes the smallest power from index 2 up, and MakeNX proposes the next trial count toward NIM.
''' </summary>
Module PowerSampleCalculator

    ''' <summary>
    ''' Unpacks column Index4 of XS into FX by fixed row positions. It also resets both indices, and
    ''' Y1 and Y2, to ConstantKeyValue(9) for the caller's search. Row 3 feeds both KTot and N, and
    ''' NBase is copied from KBase.
    ''' </summary>
    Private Sub SearchforX(ByRef Index1 As Integer, ByRef Index2 As Integer, ByRef Index4 As Integer, ByRef Y1 As Double, _
    ByRef Y2 As Double, ByRef FX As PowerTypes.MCcntlPropDetailType, ByRef XS As Double(,))

        Dim I As Integer

        Index1 = 0
        Index2 = 0
        Y1 = ConstantTable2.ConstantKeyValue(9)
        Y2 = ConstantTable2.ConstantKeyValue(9)
        FX.Power = XS(1, Index4)
        FX.Alpha = XS(2, Index4)
        FX.KTot = XS(3, Index4)
        FX.N = XS(3, Index4)
        FX.KBase = XS(ConstantTable2.ConstantHashValue(7), Index4)
        FX.NBase = FX.KBase
        ' ReDim without Preserve discards the earlier PSet contents, so slots below 5 stay zero
        ' because only rows 5 through MaxSets are copied.
        ReDim FX.PSet(FX.MaxSets)
        For I = 5 To FX.MaxSets
            FX.PSet(I) = XS(I, Index4)
        Next I
        FX.M = XS(16, Index4)
        FX.ICC = XS(17, Index4)
        FX.COV = XS(ConstantTable2.ConstantHashValue(121), Index4)
        FX.SD = XS(ConstantTable2.ConstantHashValue(64), Index4)
        FX.NIM = XS(20, Index4)
    End Sub

    ''' <summary>
    ''' Expands the treatment sets into flat per-group arrays, then solves power for each group
    ''' against group 1. ComputeNiDistribution runs first because Ki is copied from Ni.
    ''' </summary>
    Private Sub MakeMeNbyGroup(ByRef PCP As PowerTypes.MCcntlPropType, ByRef CP As PowerTypes.MCcntlPropDetailType)

        Dim Index1 As Integer
        Dim Index2 As Integer
        Dim I As Integer, J As Integer
        Dim T1 As PowerTypes.CRMeanType

        CP.NBase = CP.KBase
        ButtonSetLoader.ComputeNiDistribution(5, CP)
        ' KTot restarts at ConstantKeyValue(5) and accumulates every group's Ki.
        CP.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim CP.Ki(CP.NumGroups)
        For I = 1 To CP.NumGroups
            CP.Ki(I) = CP.Ni(I)
            CP.KTot = CP.KTot + CP.Ki(I)
        Next I

        ' Labels are indexed by set position plus one, so GNames needs one more slot than there
        ' are treatment sets; slot 0 holds an empty string.
        Dim GNames(ConstantTable2.ConstantHashValue(31) - 1) As String
        GNames(0) = ""
        GNames(1) = StringTable.GetString(222493)
        GNames(2) = StringTable.GetString(222531)
        GNames(3) = StringTable.GetString(222533)
        GNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(222639)
        GNames(5) = StringTable.GetString(221912)
        GNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(222008)
        GNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(222015)
        GNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(221990)
        GNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(221953)
        GNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(222165)
        GNames(11) = StringTable.GetString(225631)

        Index2 = 0
        ReDim CP.P(CP.NumGroups)
        ReDim CP.Mi(CP.NumGroups)
        ReDim CP.NSi(CP.NumGroups)
        ReDim CP.Gcnt(CP.NumGroups)
        ReDim CP.SetLab(CP.NumGroups)
        ' Index1 counts sets from zero and Index2 is the flat group index. The NGroups counts over
        ' sets 5..MaxSets must sum to at most NumGroups, or the ReDim'd arrays are indexed past
        ' their end.
        Index1 = -1
        CP.NSi(0) = ConstantTable2.ConstantKeyValue(5)
        For I = 5 To CP.MaxSets
            Index1 = Index1 + 1
            ' This counter is only ever incremented, so it adds to whatever value CP already
            ' holds.
            If CP.NGroups(I) > 1 Then CP.MultipleTreatmentSets += 1
            For J = 1 To CP.NGroups(I)
                Index2 = Index2 + 1
                CP.P(Index2) = CP.PSet(I)
                CP.Mi(Index2) = CP.MSet(I)
                ' A set whose M equals ConstantKeyValue(49) falls back to the shared CP.M.
                If CP.Mi(Index2) = ConstantTable2.ConstantKeyValue(49) Then CP.Mi(Index2) = CP.M
                CP.NSi(Index2) = CP.Mi(Index2) * CP.Ki(Index2)
                CP.NSi(0) = CP.NSi(0) + CP.NSi(Index2)
                CP.SetLab(Index2) = GNames(Index1 + 1)
                ' For example, a set with three groups yields the labels name1, name2 and name3,
                ' while a single-group set keeps the bare name.
                If CP.NGroups(I) > 1 Then CP.SetLab(Index2) &= J.ToString
                CP.Gcnt(Index2) = CP.NGroups(I)
            Next J
        Next I
        ReDim CP.PowerCalc(CP.NumGroups)
        ' Option 1 splits alpha over the NumGroups - 1 comparisons with group 1, so 0.05 with 4
        ' groups gives about 0.0167. Option 2 divides by BonferroniValue. Any other option leaves
        ' PCP.AdjAlpha as it was.
        Select Case PCP.BonferroniOption
            Case 0
                PCP.AdjAlpha = CP.Alpha
            Case 1
                PCP.AdjAlpha = CP.Alpha / (CP.NumGroups - 1)
            Case 2
                PCP.AdjAlpha = CP.Alpha / PCP.BonferroniValue
        End Select

        CP.AdjAlpha = PCP.AdjAlpha

        ' Group 1 is the reference, so PowerCalc(1) is never filled here. T1 is reused across
        ' iterations, so any field not assigned in the loop carries over from the previous group.
        For I = 2 To CP.NumGroups

            With T1
                .TestType = PCP.WhichTest
                .AltHypo = PCP.AltHypo
                .Alpha = CP.AdjAlpha
                .Power = CP.Power

                ' A Power equal to ConstantKeyValue(9) gives Beta that same value instead of the
                ' complement.
                If .Power <> ConstantTable2.ConstantKeyValue(9) Then
                    .Beta = ConstantTable2.ConstantKeyValue(0) - .Power
                Else
                    .Beta = ConstantTable2.ConstantKeyValue(9)
                End If

                .Delta = CP.P(I) - CP.P(1)
                .Sigma = CP.SD
                .Rho = CP.ICC
                .K1 = CP.Ki(I)
                .K2 = CP.Ki(1)
                .M1 = CP.Mi(I)
                .M2 = CP.Mi(1)
                ' Receives both groups' K and M together with T1's combined size fields before the
                ' solver reads T1.
                SurvivalPowerCalc.SumOfCeilingProducts(.K1, .K2, .KK2, .K, .M1, .M2, .MM2, .N1, .N2, .N)
                .COV = CP.COV
                .NIM = CP.NIM
                CrmAltPowerSolver.SolvePowerTrialAlt(T1)
                CP.PowerCalc(I) = .PowerTrial
            End With

        Next I

    End Sub

    ''' <summary>
    ''' Uses the same layout as MakeMeNbyGroup but reuses the existing Ni, without recomputing it or
    ''' NBase, and solves only Group against group 1. PowerCalc is not resized, so it must already
    ''' reach index Group.
    ''' </summary>
    Private Sub MakeMeNbyGroupBaseOnK(ByRef Group As Integer, ByRef PCP As PowerTypes.MCcntlPropType, ByRef CP As PowerTypes.MCcntlPropDetailType)

        Dim Index1 As Integer
        Dim Index2 As Integer
        Dim I As Integer, J As Integer
        Dim T1 As PowerTypes.CRMeanType

        CP.KTot = ConstantTable2.ConstantKeyValue(5)
        ReDim CP.Ki(CP.NumGroups)
        For I = 1 To CP.NumGroups
            CP.Ki(I) = CP.Ni(I)
            CP.KTot = CP.KTot + CP.Ki(I)
        Next I

        Dim GNames(ConstantTable2.ConstantHashValue(31) - 1) As String
        GNames(0) = ""
        GNames(1) = StringTable.GetString(226030)
        GNames(2) = StringTable.GetString(226021)
        GNames(3) = StringTable.GetString(226023)
        GNames(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(216148)
        GNames(5) = StringTable.GetString(216689)
        GNames(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(216760)
        GNames(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(216762)
        GNames(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(216764)
        GNames(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(216766)
        GNames(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(216752)
        GNames(11) = StringTable.GetString(216754)

        Index2 = 0
        ReDim CP.P(CP.NumGroups)
        ReDim CP.Mi(CP.NumGroups)
        ReDim CP.NSi(CP.NumGroups)
        ReDim CP.Gcnt(CP.NumGroups)
        ReDim CP.SetLab(CP.NumGroups)
        Index1 = -1
        CP.NSi(0) = ConstantTable2.ConstantKeyValue(5)
        For I = 5 To CP.MaxSets
            Index1 = Index1 + 1
            ' MultipleTreatmentSets grows again on every call, because this loop repeats the same
            ' count.
            If CP.NGroups(I) > 1 Then CP.MultipleTreatmentSets += 1
            For J = 1 To CP.NGroups(I)
                Index2 = Index2 + 1
                CP.P(Index2) = CP.PSet(I)
                CP.Mi(Index2) = CP.MSet(I)
                If CP.Mi(Index2) = ConstantTable2.ConstantKeyValue(49) Then CP.Mi(Index2) = CP.M
                CP.NSi(Index2) = CP.Mi(Index2) * CP.Ki(Index2)
                CP.NSi(0) = CP.NSi(0) + CP.NSi(Index2)
                CP.SetLab(Index2) = GNames(Index1 + 1)
                If CP.NGroups(I) > 1 Then CP.SetLab(Index2) &= J.ToString
                CP.Gcnt(Index2) = CP.NGroups(I)
            Next J
        Next I

        ' AdjAlpha follows the same rule as in MakeMeNbyGroup, even though only one comparison is
        ' solved.
        Select Case PCP.BonferroniOption
            Case 0
                PCP.AdjAlpha = CP.Alpha
            Case 1
                PCP.AdjAlpha = CP.Alpha / (CP.NumGroups - 1)
            Case 2
                PCP.AdjAlpha = CP.Alpha / PCP.BonferroniValue
        End Select

        CP.AdjAlpha = PCP.AdjAlpha

        With T1
            .TestType = PCP.WhichTest
            .AltHypo = PCP.AltHypo
            .Alpha = CP.AdjAlpha
            .Power = CP.Power

            If .Power <> ConstantTable2.ConstantKeyValue(9) Then
                .Beta = ConstantTable2.ConstantKeyValue(0) - .Power
            Else
                .Beta = ConstantTable2.ConstantKeyValue(9)
            End If

            .Delta = CP.P(Group) - CP.P(1)
            .Sigma = CP.SD
            .Rho = CP.ICC
            .K1 = CP.Ki(Group)
            .K2 = CP.Ki(1)
            .M1 = CP.Mi(Group)
            .M2 = CP.Mi(1)
            SurvivalPowerCalc.SumOfCeilingProducts(.K1, .K2, .KK2, .K, .M1, .M2, .MM2, .N1, .N2, .N)
            .COV = CP.COV
            .NIM = CP.NIM
            CrmAltPowerSolver.SolvePowerTrialAlt(T1)
            CP.PowerCalc(Group) = .PowerTrial
        End With

    End Sub

    ''' <summary>
    ''' Returns the lowest of X(2..NumP) and skips X(1) to match PowerCalc, where group 1 has no
    ''' entry. MinP stays at ConstantKeyValue(0) if NumP is below 2 or no entry is smaller. For
    ''' example, X(2..4) = 0.82, 0.76, 0.91 gives 0.76, provided the start value is higher.
    ''' </summary>
    Private Sub FindMinP(ByRef X() As Double, ByRef NumP As Integer, ByRef MinP As Double)

        Dim I As Integer

        MinP = ConstantTable2.ConstantKeyValue(0)

        For I = 2 To NumP
            If X(I) < MinP Then MinP = X(I)
        Next I
    End Sub

    ''' <summary>
    ''' Advances the step counter X and proposes the next trial count K from Nx and NIM. Nx itself
    ''' may be reset in place.
    ''' </summary>
    Private Sub MakeNX(ByRef X As Integer, ByRef Nx As Double, ByRef NIM As Double, ByRef K As Double)

        Dim Diff As Double

        X = X + 1

        Select Case X
            ' The first step only seeds K from ConstantKeyValue(19) and leaves Nx untouched.
            Case 1
                K = ConstantTable2.ConstantKeyValue(19)
                Exit Sub
        End Select

        Diff = NIM - Nx
        ' When the gap to NIM is at or below ConstantKeyValue(0), Nx is set to NIM and the gap is
        ' replaced by ConstantKeyValue(5).
        If Diff <= ConstantTable2.ConstantKeyValue(0) Then
            Nx = NIM
            Diff = ConstantTable2.ConstantKeyValue(5)
        End If

        ' The thresholds at keys 42, 44 and 46 are tested in that order, and the first one
        ' exceeded picks the step multiplier. Fix truncates toward zero, so 12.9 becomes 12.
        If Diff > ConstantTable2.ConstantKeyValue(42) Then
            K = Fix(Nx + Diff * ConstantTable2.ConstantKeyValue(43))
        ElseIf Diff > ConstantTable2.ConstantKeyValue(44) Then
            K = Fix(Nx + Diff * ConstantTable2.ConstantKeyValue(45))
        ElseIf Diff > ConstantTable2.ConstantKeyValue(46) Then
            K = Fix(Nx + Diff * ConstantTable2.ConstantKeyValue(47))
        Else
            ' A gap at or below the last threshold uses (Nx + NIM) divided by ConstantKeyValue(8),
            ' truncated.
            K = Fix((Nx + NIM) / ConstantTable2.ConstantKeyValue(8))
        End If

    End Sub

End Module
