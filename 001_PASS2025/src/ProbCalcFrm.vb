''' <summary>
''' The probability calculator, the Tools window FormNavigator.OpenPanelForm shows under id
''' ConstantHashValue(89) + 2. Each distribution is one ProbCalcType record of
''' GlobalState.ProbabilityCalcTypes: its parameters, the regular function (a value x to the
''' probabilities below and above it) and the inverse function (a probability to its percentile).
''' Entries are kept in the record; an entry that is not a number is shown in red and leaves the
''' results empty.
''' </summary>
Public Class ProbCalcFrm

    Friend ParmBoxes() As TextBox
    Friend RegOutBoxes() As TextBox
    Private _labels() As Label
    Private _loading As Boolean

    Public Sub New()
        InitializeComponent()
        StartPosition = FormStartPosition.Manual
        ParmBoxes = {ParmBox1, ParmBox2}
        RegOutBoxes = {RegOutBox1, RegOutBox2}
        _labels = {ParmLabel1, ParmLabel2, RegInLabel, RegOutLabel1, RegOutLabel2, InvInLabel, InvOutLabel}
        If GlobalState.ProbabilityCalcTypes Is Nothing Then LoadCalcTypes()
        For Each calcType As ProbCalcType In GlobalState.ProbabilityCalcTypes
            DistributionList.Items.Add(calcType.DistName)
        Next
        DistributionList.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The distributions the program computes: the normal, the chi-square, Student's t, the F and
    ''' the binomial.
    ''' </summary>
    Private Shared Sub LoadCalcTypes()
        Dim below As String = "Prob(X <= x)", above As String = "Prob(X > x)"
        Dim normal As New ProbCalcType With {.HelpId = 0, .DistName = "Normal", .NumDistParms = 2,
            .DistParmLabel = {"Mean", "Standard Deviation"}, .DistParmValue = {"0", "1"}}
        Dim chiSquare As New ProbCalcType With {.HelpId = 1, .DistName = "Chi-Square", .NumDistParms = 1,
            .DistParmLabel = {"Degrees of Freedom"}, .DistParmValue = {"1"}}
        Dim studentT As New ProbCalcType With {.HelpId = 2, .DistName = "Student's t", .NumDistParms = 1,
            .DistParmLabel = {"Degrees of Freedom"}, .DistParmValue = {"10"}}
        Dim f As New ProbCalcType With {.HelpId = 3, .DistName = "F", .NumDistParms = 2,
            .DistParmLabel = {"Numerator DF", "Denominator DF"}, .DistParmValue = {"1", "10"}}
        Dim binomial As New ProbCalcType With {.HelpId = 4, .DistName = "Binomial", .NumDistParms = 2,
            .DistParmLabel = {"Trials (n)", "Proportion (p)"}, .DistParmValue = {"10", "0.5"}}
        GlobalState.ProbabilityCalcTypes = {normal, chiSquare, studentT, f, binomial}
        For i As Integer = 0 To GlobalState.ProbabilityCalcTypes.Length - 1
            With GlobalState.ProbabilityCalcTypes(i)
                .NumRegInputs = 1 : .RegInLabel = {"x"} : .RegInValue = {"0"}
                .NumRegOutputs = 2 : .RegOutLabel = {below, above}
                .NumInvInputs = 1 : .InvInLabel = {below} : .InvInValue = {"0.95"}
                .NumInvOutputs = 1 : .InvOutLabel = {"x"}
            End With
        Next
    End Sub

    Private Sub ProbCalcFrm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The id OpenPanelForm opens this window under counts open no more.
        GlobalState.ProcedureStates(ConstantTable2.ConstantHashValue(89) + 2).Opened = 0
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Close()
    End Sub

    ''' <summary>Shows the chosen record's labels and kept entries, then its results.</summary>
    Private Sub DistributionList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles DistributionList.SelectedIndexChanged
        Dim t As ProbCalcType = GlobalState.ProbabilityCalcTypes(DistributionList.SelectedIndex)
        _loading = True
        For i As Integer = 0 To 1
            Dim used As Boolean = i < t.NumDistParms
            _labels(i).Visible = used
            ParmBoxes(i).Visible = used
            _labels(i).Text = If(used, t.DistParmLabel(i), "")
            ParmBoxes(i).Text = If(used, t.DistParmValue(i), "")
        Next
        _labels(2).Text = t.RegInLabel(0) : RegInBox.Text = t.RegInValue(0)
        _labels(3).Text = t.RegOutLabel(0) : _labels(4).Text = t.RegOutLabel(1)
        _labels(5).Text = t.InvInLabel(0) : InvInBox.Text = t.InvInValue(0)
        _labels(6).Text = t.InvOutLabel(0)
        _loading = False
        Calculate()
    End Sub

    Private Sub Entry_TextChanged(sender As Object, e As EventArgs) Handles ParmBox1.TextChanged, ParmBox2.TextChanged, RegInBox.TextChanged, InvInBox.TextChanged
        If _loading Then Exit Sub
        Dim index As Integer = DistributionList.SelectedIndex
        With GlobalState.ProbabilityCalcTypes(index)
            For i As Integer = 0 To .NumDistParms - 1
                .DistParmValue(i) = ParmBoxes(i).Text
            Next
            .RegInValue(0) = RegInBox.Text
            .InvInValue(0) = InvInBox.Text
        End With
        Calculate()
    End Sub

    ''' <summary>
    ''' Normal: Prob(X &lt;= x) = Phi((x - mean) / sd), percentile mean + sd * z(p), both through the
    ''' chi-square with 1 degree of freedom. Chi-square: its distribution function and percentile
    ''' with the given degrees of freedom. Student's t: ApproximationMath.StudentTCdf and the
    ''' percentile StudentTQuantile (above ConstantKeyValue(57) and ConstantKeyValue(1236) degrees of
    ''' freedom those routines take the normal one, which is the normal here too). F: FDistributionCdf
    ''' and FDistributionQuantile. Binomial (x taken down to a whole count): Interpolation.BinomialTailProbability
    ''' and the smallest count whose Prob(X &lt;= x) reaches p, Interpolation.BinomialQuantile, shown as
    ''' a whole count.
    ''' </summary>
    Private Sub Calculate()
        RegOutBoxes(0).Text = "" : RegOutBoxes(1).Text = "" : InvOutBox.Text = ""
        Dim t As ProbCalcType = GlobalState.ProbabilityCalcTypes(DistributionList.SelectedIndex)
        Dim parm(1) As Double, x, p As Double
        Dim parmsOk As Boolean = True
        For i As Integer = 0 To t.NumDistParms - 1
            parmsOk = ReadValue(ParmBoxes(i), parm(i)) AndAlso parmsOk
        Next
        Dim xOk As Boolean = ReadValue(RegInBox, x)
        Dim pOk As Boolean = ReadValue(InvInBox, p)
        If Not parmsOk OrElse parm(t.NumDistParms - 1) <= 0.0 Then Exit Sub
        If t.HelpId = 3 AndAlso parm(0) <= 0.0 Then Exit Sub
        If t.HelpId = 4 AndAlso (parm(0) < 1.0 OrElse parm(0) <> Int(parm(0)) OrElse parm(1) >= 1.0) Then Exit Sub
        Dim below As Double, percentile As Double
        If xOk Then
            Select Case t.HelpId
                Case 0
                    below = NormalBelow((x - parm(0)) / parm(1))
                Case 1
                    below = ApproximationMath.ChiSquareCdf(x, parm(0))
                Case 2
                    If parm(0) > ConstantTable2.ConstantKeyValue(57) Then below = NormalBelow(x) Else below = ApproximationMath.StudentTCdf(x, parm(0))
                Case 3
                    below = ApproximationMath.FDistributionCdf(x, parm(0), parm(1))
                Case 4
                    Dim count As Double = Int(x)
                    below = Interpolation.BinomialTailProbability(0, count, parm(0), parm(1))
            End Select
            RegOutBoxes(0).Text = Format(below, GlobalState.NumberFormats(6))
            RegOutBoxes(1).Text = Format(1.0 - below, GlobalState.NumberFormats(6))
        End If
        If pOk AndAlso p > 0.0 AndAlso p < 1.0 Then
            Select Case t.HelpId
                Case 0
                    percentile = parm(0) + parm(1) * NormalPercentile(p)
                Case 1
                    percentile = ApproximationMath.ChiSquareInverseCdf(p, parm(0))
                Case 2
                    If parm(0) > ConstantTable2.ConstantKeyValue(1236) Then percentile = NormalPercentile(p) Else percentile = ApproximationMath.StudentTQuantile(p, parm(0))
                Case 3
                    percentile = ApproximationMath.FDistributionQuantile(p, parm(0), parm(1))
                Case 4
                    percentile = Interpolation.BinomialQuantile(0, p, parm(0), parm(1))
            End Select
            InvOutBox.Text = Format(percentile, GlobalState.NumberFormats(If(t.HelpId = 4, 0, 6)))
        End If
    End Sub

    ''' <summary>
    ''' Phi(z) = (1 + P(chi-square(1) &lt;= z^2) * sign z) / 2, as StandardNormalCdf's first branch
    ''' (StandardNormalCdf itself reaches ReduceArgument from |z| = ConstantKeyValue(146) on, whose
    ''' coefficients are not held).
    ''' </summary>
    Private Shared Function NormalBelow(ByVal z As Double) As Double
        Dim scaled As Double = z * Math.Sqrt(0.5)
        Return (1.0 + ApproximationMath.ErrorFunction(scaled)) / 2.0
    End Function

    ''' <summary>z(p) = sign(p - 1/2) * Sqrt(chi-square(1) percentile of |2p - 1|).</summary>
    Private Shared Function NormalPercentile(ByVal p As Double) As Double
        Dim q As Double = Math.Abs(2.0 * p - 1.0), one As Double = 1.0
        Return Math.Sign(p - 0.5) * Math.Sqrt(ApproximationMath.ChiSquareInverseCdf(q, one))
    End Function

    Private Function ReadValue(ByVal box As TextBox, ByRef value As Double) As Boolean
        Dim ok As Boolean = IsNumeric(box.Text.Trim())
        box.ForeColor = If(ok OrElse box.Text.Trim().Length = 0, SystemColors.WindowText, Color.Red)
        If ok Then value = CDbl(box.Text.Trim())
        Return ok
    End Function

End Class
