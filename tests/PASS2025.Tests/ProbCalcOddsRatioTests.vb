Imports System.Reflection
Imports PASS_2025

''' <summary>
''' Issue 29, Tools > Proportions - 2 Sample as the Tools item opens it (FormNavigator.OpenPanelForm
''' under ConstantHashValue(28)) behind the licence gate: an odds ratio typed for P1 gives P2 and the
''' other results through the program's PowerCalculator2.ConvertOddsRatio. Expected numbers are
''' worked out independently (python3 mpmath, textbook formulas).
''' </summary>
Public Class ProbCalcOddsRatioTests

    <Fact>
    Public Sub OddsRatioTypedForP1GivesP2AndItsLog()
        ProgramStart.Initialize()
        LicenseGate.CheckLicense()
        ExpiryStatus.FormatExpiryMessage(GlobalState.ajvy)
        Using main As New PASSFrm()
            GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, New Object() {EventArgs.Empty})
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

End Class
