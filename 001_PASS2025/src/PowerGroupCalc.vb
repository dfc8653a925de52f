Module PowerGroupCalc
    Private Sub LoadDetailFromGrid(ByRef Ipt As Integer, ByRef I As Integer, ByRef Ik As Integer, ByRef Ns0 As Double, ByRef DEff As Double, ByRef Dtl As PowerTypes.MCcntlPropDetailType, ByRef Q As Double(,))
        'two sets for logistic case
        Dim IR As Integer
        Ipt = 0
        I = 0
        Ns0 = ConstantTable2.ConstantKeyValue(9)
        DEff = ConstantTable2.ConstantKeyValue(9)
        Dtl.Power = Q(1, Ik)
        Dtl.Alpha = Q(2, Ik)
        Dtl.N = Q(3, Ik)
        Dtl.NBase = Q(4, Ik)
        ' ReDim discards any earlier PSet, and only rows 5 to MaxSets are copied, to matching
        ' indices, so PSet(0) to PSet(4) stay zero.
        ReDim Dtl.PSet(Dtl.MaxSets)
        For IR = 5 To Dtl.MaxSets
            Dtl.PSet(IR) = Q(IR, Ik)
        Next
        ' SD, DU and DL come from grid rows found by hash lookup, not fixed positions.
        Dtl.SD = Q(ConstantTable2.ConstantHashValue(26), Ik)
        Dtl.DU = Q(ConstantTable2.ConstantHashValue(68), Ik)
        Dtl.DL = Q(ConstantTable2.ConstantHashValue(102), Ik)
    End Sub

    Private Sub ComputeGroupPower(ByRef I As Integer, ByRef Ctl0 As PowerTypes.MCcntlPropType, ByRef Dtl As PowerTypes.MCcntlPropDetailType)
        Dim JN As Integer
        Dim P As Double
        Dim PX As Double
        Dim N1 As Double
        Dim LowerD As Double
        Dim UpperD As Double
        Dim PRatio As Double
        Dim SdRatio As Double
        Dim J As Integer
        Dim IP As Integer
        Dim IC0 As Integer
        ' The total size is the reference group 1 plus the compared group I.
        Dtl.N = Dtl.Ni(1) + Dtl.Ni(I)
        ' Lab(0) is never used, since set IP takes Lab(IP - 4), so a MaxSets above 15 would index
        ' past this array.
        Dim Lab As String() = {"", StringTable.GetString(245804),
                                StringTable.GetString(245778), StringTable.GetString(246713),
                                StringTable.GetString(252391), StringTable.GetString(252377),
                                StringTable.GetString(252379), StringTable.GetString(252381),
                                StringTable.GetString(252383), StringTable.GetString(252369),
                                StringTable.GetString(252457), StringTable.GetString(252540)}
        J = 0
        ReDim Dtl.P(Dtl.NumGroups)
        ReDim Dtl.Gcnt(Dtl.NumGroups)
        ReDim Dtl.SetLab(Dtl.NumGroups)
        IC0 = -1
        ' Each set adds NGroups(IP) consecutive groups sharing its proportion; e.g. NGroups(5)=1
        ' and NGroups(6)=2 give groups 1 to 3, labelled Lab(1), Lab(2)+"1" and Lab(2)+"2". The
        ' total must not exceed NumGroups, and MultipleTreatmentSets keeps counting across calls.
        For IP = 5 To Dtl.MaxSets
            IC0 += 1
            If Dtl.NGroups(IP) > 1 Then Dtl.MultipleTreatmentSets += 1
            For JN = 1 To Dtl.NGroups(IP)
                J += 1
                Dtl.P(J) = Dtl.PSet(IP)
                Dtl.SetLab(J) = Lab(IC0 + 1)
                If Dtl.NGroups(IP) > 1 Then Dtl.SetLab(J) += JN.ToString()
                Dtl.Gcnt(J) = Dtl.NGroups(IP)
            Next
        Next IP
        ' Option 1 divides by the number of comparisons with group 1, e.g. 0.05 with 5 groups
        ' gives 0.0125; any other option leaves AdjAlpha as it was.
        Select Case Ctl0.BonferroniOption
            Case 0 : Ctl0.AdjAlpha = Dtl.Alpha
            Case 1 : Ctl0.AdjAlpha = Dtl.Alpha / (Dtl.NumGroups - 1)
            Case 2 : Ctl0.AdjAlpha = Dtl.Alpha / Ctl0.BonferroniValue
        End Select
        Dtl.AdjAlpha = Ctl0.AdjAlpha
        Dim Dx As Double = Ctl0.AdjAlpha / Dtl.Sides
        ApproximationMath.StandardNormalQuantile(Dx)

        P = Dtl.P(1)
        PX = Dtl.P(I)
        N1 = Dtl.Ni(1)
        UpperD = Dtl.DU
        LowerD = Dtl.DL
        ' When P matches this constant, a fixed power is stored and the ratios below are never
        ' formed.
        If P = ConstantTable2.ConstantKeyValue(5) Then
            Ctl0.T(0).PowerTrial = ConstantTable2.ConstantKeyValue(9)
            Dtl.PowerCalc(I) = ConstantTable2.ConstantKeyValue(9)
            Exit Sub
        End If
        ' Both the treatment value and SD are scaled by the reference value before the boundary
        ' solve.
        PRatio = PX / P
        SdRatio = Dtl.SD / P
        PowerCalculations3.SolveBoundaryValue(Dtl.AdjAlpha, N1, LowerD, UpperD, PRatio, SdRatio, Ctl0.T(0).PowerTrial)
        Dtl.PowerCalc(I) = Ctl0.T(0).PowerTrial
    End Sub

    Private Sub FindMinimum(ByRef X As Double(), ByRef N As Integer, ByRef XMin As Double)
        Dim J As Integer
        ' Only X(2) to X(N) are scanned, so X(1) is ignored and an N below 2 returns the starting
        ' constant.
        XMin = ConstantTable2.ConstantKeyValue(0)
        For J = 2 To N
            If X(J) < XMin Then XMin = X(J)
        Next
    End Sub

    Private Sub SetDifferenceRange(ByRef D0 As Integer, ByRef PX As Double, ByRef P As Double, ByRef N As Double)
        '  set range for differences
        Dim DD As Integer
        Dim DX As Double
        D0 = D0 + 1
        DD = D0
        If DD = 1 Then
            N = ConstantTable2.ConstantKeyValue(19)
            Exit Sub
        End If
        DX = P - PX
        ' When P - PX does not exceed the threshold, the caller's PX is overwritten with P and a
        ' fixed difference is used.
        If DX <= ConstantTable2.ConstantKeyValue(0) Then
            PX = P
            DX = ConstantTable2.ConstantKeyValue(5)
        End If
        ' The first threshold DX exceeds picks the multiplier; Fix truncates toward zero, e.g. 7.9
        ' becomes 7.
        Select Case DX
            Case Is > ConstantTable2.ConstantKeyValue(42)
                N = Fix(PX + DX * ConstantTable2.ConstantKeyValue(43))
            Case Is > ConstantTable2.ConstantKeyValue(44)
                N = Fix(PX + DX * ConstantTable2.ConstantKeyValue(45))
            Case Is > ConstantTable2.ConstantKeyValue(46)
                N = Fix(PX + DX * ConstantTable2.ConstantKeyValue(47))
            Case Else
                N = Fix((PX + P) / ConstantTable2.ConstantKeyValue(8))
        End Select
    End Sub
End Module
