Imports System.Reflection
Imports PASS_2025

''' <summary>
''' The main window's exit question (ExitWindowFrm from its FormClosing) and its Options
''' window (OptionsButton → OpenOptionsDialog → OptionsFrm, OK keeps the settings), from the start
''' behind the licence gate. The modal windows are answered from their own message loop.
''' </summary>
Public Class MainWindowMenuTests

    Private Shared Function StartMainWindow() As PASSFrm
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        GlobalState.Settings.SuppressShow = True
        Dim main As New PASSFrm()
        ProgramUnderTest.LoadWindow(main)
        main.CreateControl()
        Dim handle As IntPtr = main.Handle
        Return main
    End Function

    ''' <summary>Runs answer on the first visible window of type T, once, from a timer.</summary>
    Private Shared Function Answer(Of T As Form)(ByVal act As Action(Of T)) As Timer
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    Dim w As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                    If w Is Nothing Then Return
                                    closer.Stop()
                                    act(w)
                                End Sub
        closer.Start()
        Return closer
    End Function

    ''' <summary>The Options button as a click raises it (the window itself is not shown here).</summary>
    Private Shared Sub ClickOptions(ByVal main As PASSFrm)
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main.OptionsButton, New Object() {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub ExitAsksCancelKeepsTheProgramYesClosesTheProcedureWindows()
        Dim main As PASSFrm = StartMainWindow()
        ' The procedure window is shown, so its closing code runs when it closes.
        GlobalState.Settings.SuppressShow = False
        Try
            Dim id As Integer = ConstantTable2.ConstantHashValue(55)
            FormNavigator.OpenPanelForm(id)
            Dim procedure As PanelFrm = GlobalState.ProcForms(id)

            Answer(Of ExitWindowFrm)(Sub(q) q.CancelButton.PerformClick())
            main.CloseMenuItem.PerformClick()
            Assert.False(main.IsDisposed)
            Assert.Same(procedure, GlobalState.ProcForms(id))

            Answer(Of ExitWindowFrm)(Sub(q) q.ConfirmButton.PerformClick())
            main.CloseMenuItem.PerformClick()
            Assert.True(main.IsDisposed)
            Assert.True(procedure.IsDisposed)
            Assert.Null(GlobalState.ProcForms(id))
            Assert.Equal(0, GlobalState.ClosingState)
            Assert.True(GlobalState.Settings.ConfirmExit)
        Finally
            main.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OptionsOkKeepsAChangedSettingAndCancelDoesNot()
        Dim main As PASSFrm = StartMainWindow()
        Try
            Answer(Of OptionsFrm)(Sub(o)
                                      o.ConfirmExitCheck.Checked = False
                                      o.SpinBox032.Value = 7
                                      o.OkButton.PerformClick()
                                  End Sub)
            ClickOptions(main)
            Assert.False(GlobalState.Settings.ConfirmExit)

            Dim shownCheck As Boolean = True
            Dim shownSpin As Decimal
            Answer(Of OptionsFrm)(Sub(o)
                                      shownCheck = o.ConfirmExitCheck.Checked
                                      shownSpin = o.SpinBox032.Value
                                      o.ConfirmExitCheck.Checked = True
                                      o.SpinBox032.Value = 9
                                      o.CancelButton.PerformClick()
                                  End Sub)
            ClickOptions(main)
            Assert.False(shownCheck)
            Assert.Equal(7D, shownSpin)
            Assert.False(GlobalState.Settings.ConfirmExit)
            Assert.Equal(7.0, CDbl(GlobalState.Settings.OptionValues(StringTable.GetString(3202848))))
        Finally
            GlobalState.Settings.ConfirmExit = True
            GlobalState.Settings.OptionValues.Clear()
            main.Dispose()
        End Try
    End Sub

End Class
