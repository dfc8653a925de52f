Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The Tools-menu windows as FormNavigator.OpenPanelForm opens them behind the licence
''' gate; typed values are recomputed by the windows' own change handlers. Expected numbers come
''' from the textbook formulas, worked out independently (python3).
''' </summary>
Public Class ToolWindowTests

    Private Shared Sub StartBehindTheGate()
        ProgramUnderTest.StartBehindTheGate()
    End Sub

    <Fact>
    Public Sub KappaShowsItsFleissCohenEverittStandardError()
        StartBehindTheGate()
        FormNavigator.OpenPanelForm(ConstantTable2.ConstantHashValue(141))
        Dim tool As KappaFrm = FormRegistry.AppState.KappaFrm
        Try
            Dim counts(,) As Double = {{20, 5}, {10, 15}}
            For r As Integer = 0 To 1
                For c As Integer = 0 To 1
                    tool.DataSheet.SetValue(r, c, counts(r, c))
                Next
            Next
            ' Independent (python3): po 0.7, pe 0.5, kappa 0.4, SE(kappa = 0) 0.138564,
            ' SE (Fleiss, Cohen and Everitt 1969) 0.126996; the grand total of the proportions is 1.
            Assert.Equal(1.0, CDbl(tool.EditSheet.GetValue(2, 2)), 4)
            Assert.Equal(0.4, CDbl(tool.EditSheet.GetValue(3, 2)), 4)
            Assert.Equal(0.1386, CDbl(tool.EditSheet.GetValue(3, 3)), 4)
            Assert.Equal(0.127, CDbl(tool.EditSheet.GetValue(3, 4)), 4)
        Finally
            tool.Close()
        End Try
        ' Reopened, the window shows the table where it was typed.
        FormNavigator.OpenPanelForm(ConstantTable2.ConstantHashValue(141))
        tool = FormRegistry.AppState.KappaFrm
        Try
            Assert.Equal("20", CStr(tool.DataSheet.GetValue(0, 0)))
            Assert.Equal("15", CStr(tool.DataSheet.GetValue(1, 1)))
        Finally
            tool.Close()
        End Try
    End Sub

    ''' <summary>The main window as its Load wires the Tools menu (as MainMenuTests does).</summary>
    Private Shared Function LoadedMainWindow() As PASSFrm
        StartBehindTheGate()
        Dim main As New PASSFrm()
        ProgramUnderTest.LoadWindow(main)
        Return main
    End Function

    <Fact>
    Public Sub ResponseRateConversionShowsResultsAndClosesFromItsCloseButton()
        Using main As PASSFrm = LoadedMainWindow()
            main.Menu_Tools_SurvivalConversion.PerformClick()
            Dim tool As SurviveFrm = FormRegistry.AppState.SurviveFrm
            Try
                ' Hazard rate 0.1 over time 5: the results are formatted with the window's number
                ' format, a hidden text (a placeholder here), so only their presence is checked.
                tool.TitleTextBox.Text = "0.1"
                tool.ValueTextBox.Text = "5"
                Assert.NotEqual("", tool.LeftInputBox.Text)
                Assert.NotEqual("", tool.ValueInputBox.Text)
                tool.ButtonClose.PerformClick()
                Assert.False(main.Menu_Tools_SurvivalConversion.Checked)
            Finally
                tool.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub PlausibleRangeGivesTheChiSquareLimitsOfAStandardDeviation()
        Using main As PASSFrm = LoadedMainWindow()
            main.Menu_Tools_SDEstimator.PerformClick()
            Dim tool As SigmaFrm = FormRegistry.AppState.SigmaFrm
            Try
                tool.FourthTextBox.Text = "10"
                tool.ThirdTextBox.Text = "20"
                ' Independent (python3, mpmath): 10 * sqrt(19 / q), q the 97.5% and 2.5% points of
                ' chi-square with 19 df (32.852, 8.907): 7.60490 and 14.60572.
                Assert.Equal(7.6049, CDbl(tool.SecondTextBox.Text), 3)
                Assert.Equal(14.6057, CDbl(tool.FirstTextBox.Text), 3)
                ' A non-numeric entry is marked and gives no range.
                tool.ThirdTextBox.Text = "n"
                Assert.Equal(Color.Red, tool.ThirdTextBox.ForeColor)
                Assert.Equal("", tool.FirstTextBox.Text)
                tool.ActionButton.PerformClick()
            Finally
                tool.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ProportionsTwoSampleConvertsToDifferenceRatioAndOddsRatio()
        Using main As PASSFrm = LoadedMainWindow()
            main.Menu_Tools_ORProp.PerformClick()
            Dim tool As OddsRatioFrm = FormRegistry.AppState.OddsRatioFrm
            Try
                Assert.Equal(1, GlobalState.ProcedureStates(ConstantTable2.ConstantHashValue(28)).Opened)
                tool.P1TextBox.Text = "0.2"
                tool.P2TextBox.Text = "0.3"
                ' Independent: 0.3 - 0.2 = 0.1, 0.3 / 0.2 = 1.5, (0.3 / 0.7) / (0.2 / 0.8) = 12 / 7.
                Assert.Equal(0.1, CDbl(tool.DifferenceBox.Text), 5)
                Assert.Equal(1.5, CDbl(tool.RatioBox.Text), 5)
                Assert.Equal(12.0 / 7.0, CDbl(tool.OddsRatioBox.Text), 5)
                ' A value that is not a proportion is marked and gives no results.
                tool.P2TextBox.Text = "1.3"
                Assert.Equal(Color.Red, tool.P2TextBox.ForeColor)
                Assert.Equal("", tool.OddsRatioBox.Text)
                tool.CloseButton.PerformClick()
                Assert.Equal(0, GlobalState.ProcedureStates(ConstantTable2.ConstantHashValue(28)).Opened)
            Finally
                tool.Dispose()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ProbabilityCalculatorGivesNormalAndChiSquareProbabilitiesAndPercentiles()
        Using main As PASSFrm = LoadedMainWindow()
            main.Menu_Tools_ProbCalculator.PerformClick()
            Dim tool As ProbCalcFrm = FormRegistry.AppState.ProbCalcFrm
            Try
                ' Independent (python3, mpmath): Phi(1.96) = 0.975002, z(0.95) = 1.644854; chi-square
                ' with 3 df: P(X <= 7) = 0.928102, 95th percentile 7.814728.
                tool.RegInBox.Text = "1.96"
                tool.InvInBox.Text = "0.95"
                Assert.Equal(0.975002, CDbl(tool.RegOutBoxes(0).Text), 5)
                Assert.Equal(1.644854, CDbl(tool.InvOutBox.Text), 4)
                tool.DistributionList.SelectedIndex = 1
                tool.ParmBoxes(0).Text = "3"
                tool.RegInBox.Text = "7"
                Assert.Equal(0.928102, CDbl(tool.RegOutBoxes(0).Text), 5)
                Assert.Equal(1.0 - 0.928102, CDbl(tool.RegOutBoxes(1).Text), 5)
                Assert.Equal(7.814728, CDbl(tool.InvOutBox.Text), 4)
                ' A non-numeric parameter is marked and gives no results.
                tool.ParmBoxes(0).Text = "df"
                Assert.Equal(Color.Red, tool.ParmBoxes(0).ForeColor)
                Assert.Equal("", tool.InvOutBox.Text)
                tool.CloseButton.PerformClick()
            Finally
                tool.Dispose()
            End Try
        End Using
    End Sub

End Class
