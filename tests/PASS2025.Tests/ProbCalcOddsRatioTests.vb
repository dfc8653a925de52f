Imports System.Reflection
Imports PASS_2025

''' <summary>
''' Tools > Proportions - 2 Sample and Tools > Probability Calculator as their Tools items
''' open them (FormNavigator.OpenPanelForm under ConstantHashValue(28) and ConstantHashValue(89) + 2)
''' behind the licence gate. Expected numbers are worked out independently (python3 mpmath,
''' textbook formulas).
''' </summary>
Public Class ProbCalcOddsRatioTests

    ''' <summary>The main window behind the licence gate, its Load wiring the Tools menu.</summary>
    Private Shared Function LoadedMainWindow() As PASSFrm
        ProgramUnderTest.StartBehindTheGate()
        Dim main As New PASSFrm()
        ProgramUnderTest.LoadWindow(main)
        Return main
    End Function

    ''' <summary>The odds ratio typed for P1 gives P2 through PowerCalculator2.ConvertOddsRatio.</summary>
    <Fact>
    Public Sub OddsRatioTypedForP1GivesP2AndItsLog()
        Using main As PASSFrm = LoadedMainWindow()
            main.Menu_Tools_ORProp.PerformClick()
            Dim tool As OddsRatioFrm = FormRegistry.AppState.OddsRatioFrm
            Try
                tool.P1TextBox.Text = "0.2"
                tool.OddsRatioBox.Text = "2.5"
                ' Independent: odds 2.5 * 0.2 / 0.8 = 0.625, P2 = 0.625 / 1.625 = 0.384615,
                ' P2 - P1 = 0.184615, P2 / P1 = 1.923077, ln 2.5 = 0.916291.
                Assert.Equal(0.384615, CDbl(tool.P2TextBox.Text), 6)
                Assert.Equal(0.184615, CDbl(tool.DifferenceBox.Text), 6)
                Assert.Equal(1.923077, CDbl(tool.RatioBox.Text), 6)
                Assert.Equal(0.916291, CDbl(tool.LogOddsRatioBox.Text), 6)
                ' An odds ratio that is not positive is marked and gives no P2.
                tool.OddsRatioBox.Text = "-1"
                Assert.Equal(Color.Red, tool.OddsRatioBox.ForeColor)
                Assert.Equal("", tool.P2TextBox.Text)
                Assert.Equal("", tool.LogOddsRatioBox.Text)
            Finally
                tool.Close()
                tool.Dispose()
            End Try
        End Using
    End Sub

    ''' <summary>Student's t, F and binomial through the program's distribution routines.</summary>
    <Fact>
    Public Sub ProbabilityCalculatorGivesTFAndBinomialProbabilitiesAndPercentiles()
        Using main As PASSFrm = LoadedMainWindow()
            main.Menu_Tools_ProbCalculator.PerformClick()
            Dim tool As ProbCalcFrm = FormRegistry.AppState.ProbCalcFrm
            Try
                ' Independent (mpmath: regularized incomplete beta, binomial sums): t with 7 df
                ' P(T <= 2.1) = 0.963064, 97.5th percentile 2.364624; F(3, 10) P(F <= 2.5) = 0.880960,
                ' 95th percentile 3.708265; binomial(10, 0.4) P(X <= 3) = 0.382281, and 7 is the
                ' smallest count with P(X <= x) >= 0.95 (P(X <= 6) = 0.945238, P(X <= 7) = 0.987705).
                Dim cases As Object()() = {
                    New Object() {2, "7", "", "2.1", "0.975", 0.963064, 2.364624},
                    New Object() {3, "3", "10", "2.5", "0.95", 0.88096, 3.708265},
                    New Object() {4, "10", "0.4", "3", "0.95", 0.382281, 7.0}}
                For Each c As Object() In cases
                    tool.DistributionList.SelectedIndex = CInt(c(0))
                    tool.ParmBoxes(0).Text = CStr(c(1))
                    If CStr(c(2)) <> "" Then tool.ParmBoxes(1).Text = CStr(c(2))
                    tool.RegInBox.Text = CStr(c(3))
                    tool.InvInBox.Text = CStr(c(4))
                    Assert.Equal(CDbl(c(5)), CDbl(tool.RegOutBoxes(0).Text), 5)
                    Assert.Equal(1.0 - CDbl(c(5)), CDbl(tool.RegOutBoxes(1).Text), 5)
                    Assert.Equal(CDbl(c(6)), CDbl(tool.InvOutBox.Text), 5)
                Next
                ' A binomial proportion that is not below 1 gives no results.
                tool.ParmBoxes(1).Text = "1.5"
                Assert.Equal("", tool.RegOutBoxes(0).Text)
                Assert.Equal("", tool.InvOutBox.Text)
            Finally
                tool.Close()
                tool.Dispose()
            End Try
        End Using
    End Sub

End Class
