' Computes the power of a multi-group comparison and searches for the total sample size that
' achieves a target power. GEETADCR3GSSRun proposes a trial total, splits it across groups by the
' allocation weights in Con.Ri.R and stores the counts in Con.Ki. It then calls GEETADCR3GRun,
' which turns the group means in Con.Mu into logs through MUofNEs and combines them with the
' contrast coefficients into a noncentrality value and an approximate normal power. Both routines
' share the ByRef Con record, so Con.Ki must be filled before GEETADCR3GRun reads it.
Imports System.Math

Module CoefficientFitter
    Private Sub GEETADCR3GRun(ByRef Con As SampleSizeCalc.GEETADCR3GConDetailType)
        Dim ObsSel() As Double
        Dim Ratio() As Double
        Dim A() As Object
        Dim SumXsq As Double
        Dim GrpMns() As Double
        Dim I As Integer, K As Integer, CDR As Double
        Dim FGH As Double, DX As Double, DR As Double
        Dim EV As Double, HalfSum As Double
        Dim Prob As Double, Z As Double, Arg As Double
        ' The contrast needs at least two groups; with fewer, the error flag and message are set
        ' and no power is computed.
        If Con.G < 2 Then Con.ErrFlag = 1 : Con.ErrMsg = StringTable.GetString(1188104) : Exit Sub
        ReDim ObsSel(Con.G)
        ReDim GrpMns(Con.G)
        ' HalfSum starts from the key-5 constant and gathers the log means, so the mean used below
        ' is that total divided by G.
        HalfSum = ConstantTable2.ConstantKeyValue(5)
        For K = 1 To Con.G
            GrpMns(K) = MUofNEs(Con.Mu(K))
            HalfSum = HalfSum + GrpMns(K)
        Next K
        ' For this input type the coefficients are rebuilt from the data: each log mean minus
        ' their average, and CDR keeps the largest absolute deviation seen.
        If Con.Con.InType = ConstantTable2.ConstantHashValue(15) Then
            EV = HalfSum / Con.G
            CDR = ConstantTable2.ConstantKeyValue(5)
            For I = 1 To Con.G
                ObsSel(I) = GrpMns(I) - EV
                If CDR < Abs(ObsSel(I)) Then CDR = Abs(ObsSel(I))
            Next I
            ' Dividing by CDR, which is at least every absolute deviation, keeps each rebuilt
            ' coefficient within plus or minus one and writes it back into Con.Con.Coef.
            If CDR > ConstantTable2.ConstantKeyValue(5) Then
                For I = 1 To Con.G
                    ObsSel(I) = ObsSel(I) / CDR
                    Con.Con.Coef(I) = ObsSel(I)
                Next I
            End If
        End If
        ' Whether or not they were rebuilt, the coefficients used from here on are always read
        ' from Con.Con.Coef.
        For I = 1 To Con.G
            ObsSel(I) = Con.Con.Coef(I)
        Next I
        ReDim Ratio(Con.G)
        FGH = ConstantTable2.ConstantKeyValue(5)
        DX = ConstantTable2.ConstantKeyValue(5)
        For I = 1 To Con.G
            ' Ratio is each group's share of the total count Con.Ki(0); when the total does not
            ' exceed the key-5 constant, every share falls back to that constant.
            If Con.Ki(0) > ConstantTable2.ConstantKeyValue(5) Then
                Ratio(I) = Con.Ki(I) / Con.Ki(0)
            Else
                Ratio(I) = ConstantTable2.ConstantKeyValue(5)
            End If
            ' FGH is the contrast on the log scale; DX is the same contrast on the raw means, and
            ' its absolute value is kept in Con.CB.
            FGH = FGH + ObsSel(I) * GrpMns(I)
            DX = DX + ObsSel(I) * Con.Mu(I)
        Next I
        Con.CB = Abs(DX)
        ' DR combines the cluster size M, the correlation Rho and the missing proportion Miss into
        ' one design factor that divides the noncentrality.
        DR = (((Con.M - ConstantTable2.ConstantKeyValue(0)) * Con.Rho + ConstantTable2.ConstantKeyValue(0)) / (Con.M * (ConstantTable2.ConstantKeyValue(0) - Con.Miss)))
        ReDim A(Con.G)
        For I = 1 To Con.G
            ' A group with a zero coefficient adds nothing to the sum; otherwise its term scales
            ' with the reciprocal of its mean times its allocation share, since Exp undoes the log
            ' from MUofNEs.
            If ObsSel(I) = ConstantTable2.ConstantKeyValue(5) Then
                A(I) = ConstantTable2.ConstantKeyValue(5)
            Else
                A(I) = ConstantTable2.ConstantKeyValue(0) / (Exp(GrpMns(I)) * Ratio(I))
            End If
        Next I
        SumXsq = ConstantTable2.ConstantKeyValue(5)
        For I = 1 To Con.G
            SumXsq = SumXsq + A(I) * ObsSel(I) * ObsSel(I)
        Next I
        SumXsq = FGH * FGH / (DR * SumXsq) 'Non-central chi square noncentrality parameter
        ' Alpha is divided by the key-8 constant before taking the normal quantile, and Z is then
        ' subtracted from the square root of total count times noncentrality to give the power
        ' argument.
        Prob = ConstantTable2.ConstantKeyValue(0) - Con.Alpha / ConstantTable2.ConstantKeyValue(8)
        Z = ApproximationMath.StandardNormalQuantile(Prob)
        Arg = Sqrt(Abs(Con.Ki(0) * SumXsq)) - Z
        Con.ActualPower = ApproximationMath.StandardNormalCdf(Arg)
    End Sub

    ''' <summary>
    ''' Returns the natural log of Pi; a value at or below the key-5 constant is replaced by the log
    ''' of the key-45 constant so Log never receives a nonpositive input.
    ''' </summary>
    Private Function MUofNEs(ByVal Pi As Double) As Double
        'Internal function used by above procedure
        Dim Y As Double
        Y = ConstantTable2.ConstantKeyValue(5)
        If Pi <= ConstantTable2.ConstantKeyValue(5) Then
            Y = Log(ConstantTable2.ConstantKeyValue(45))
        Else
            Y = Log(Pi)
        End If
        Return Y
    End Function

    ''' <summary>
    ''' Each pass works on one trial total held in SBR, from the key-0 constant up to
    ''' GlobalState.MaxSampleSize.
    ''' </summary>
    Private Sub GEETADCR3GSSRun(ByRef Con As SampleSizeCalc.GEETADCR3GConDetailType, ByRef ThisPnl As PASS_2025.PanelFrm)
        Dim SBR As StatModels.BinInfo
        Dim Delta As Double
        Dim Ki As Double, K As Integer, M As Integer
        FormNavigator.ClampToRange(SBR.Specimen)
        SBR.BinCount = 2
        SBR.Lower = ConstantTable2.ConstantKeyValue(0)
        SBR.Upper = GlobalState.MaxSampleSize
        SBR.TrialNo = 0
        Do
            SBR.TrialNo += 1
            Delta = SBR.Upper - SBR.Lower
            ' When the interval has shrunk to the key-0 constant or less, Lower is set equal to
            ' Upper, so this pass is the last one.
            If Delta <= ConstantTable2.ConstantKeyValue(0) Then
                SBR.Lower = SBR.Upper
                Delta = ConstantTable2.ConstantKeyValue(5)
            End If
            ' Wider intervals place the trial at a fixed fraction of the gap above Lower, using
            ' the fraction paired with each width threshold; the narrowest case divides Lower plus
            ' Upper by the key-8 constant, and Fix truncates toward zero.
            If Delta > ConstantTable2.ConstantKeyValue(42) Then
                Ki = Fix(SBR.Lower + Delta * ConstantTable2.ConstantKeyValue(43))
            ElseIf Delta > ConstantTable2.ConstantKeyValue(44) Then
                Ki = Fix(SBR.Lower + Delta * ConstantTable2.ConstantKeyValue(45))
            ElseIf Delta > ConstantTable2.ConstantKeyValue(46) Then
                Ki = Fix(SBR.Lower + Delta * ConstantTable2.ConstantKeyValue(47))
            Else
                Ki = Fix((SBR.Lower + SBR.Upper) / ConstantTable2.ConstantKeyValue(8))
            End If
            ' Con.Ki is rebuilt each pass: slot K holds the truncated share R(K) times the trial
            ' total, and slot 0 their sum, which can be less than the trial total after
            ' truncation.
            ReDim Con.Ki(Con.G)
            Con.Ki(0) = ConstantTable2.ConstantKeyValue(5)
            For K = 1 To Con.G
                Con.Ki(K) = Abs(-Fix(Con.Ri.R(K) * Ki))
                Con.Ki(0) += Con.Ki(K)
            Next K
            GEETADCR3GRun(Con)
            SBR.Power = Con.Power
            SBR.Weight = Con.ActualPower
            SBR.SampleSize = Ki
            M = 0
            ' Inside this loop only the collapse step above changes Lower or Upper, so the loop
            ' stops once Lower equals Upper or Finished is set in SBR after logging.
            LogWriter.WriteBinLog(M, SBR, ThisPnl)
        Loop Until (SBR.Lower = SBR.Upper) Or SBR.Finished
    End Sub

    Private Enum PanelStage
        Start = 1
        N = 2
        [Step] = 3
        [Stop] = 4
        M = 5
        Weight = 6
        Scale = 7
        Shift = 8
        Limit = 9
        Target = 10
        Bound = 11
        Offset = 12
        Margin = 13
        Tolerance = 14
    End Enum
End Module
