Imports PASS_2025

''' <summary>
''' Calculate on a procedure window (PanelFrm.RunProcedure) behind the licence gate as
''' the program runs it for an unlicensed installation. The start (ProgramStart.Initialize, the
''' licence check and the expiry text, without the activation dialog) leaves status code 1, the
''' restricted mode: RunProcedure applies SetRangeDefaults to every row, then dispatches to the
''' procedure's handler, whose Run tells the user that the calculation is not available.
''' </summary>
Public Class ProcedureRunTests

    ''' <summary>The start up to the licence gate and the output windows, then the procedure window.</summary>
    Private Shared Function OpenProcedure(ByVal id As Integer) As PanelFrm
        ProgramUnderTest.StartBehindTheGate()
        ProgramStart.CreateWindows()
        GlobalState.Settings.SuppressShow = True
        FormNavigator.OpenPanelForm(id)
        ProcedureDispatch.ShowNotices = False
        ProcedureDispatch.LastNotice = Nothing
        Return GlobalState.PanelForms(id)
    End Function

    <Fact>
    Public Sub RunProcedureReachesTheHandlerBehindTheLicenceGate()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim form As PanelFrm = OpenProcedure(id)
        Try
            Assert.Equal(ConstantTable2.ConstantHashValue(1), ExpiryStatus.GetStatusCode(id))
            Assert.False(GlobalState.SessionState.SkipStatusCheck)
            ' A trial-locked row with a changed value: status code 1 puts its default back.
            Dim row As Integer = ConstantTable2.ConstantHashValue(2)
            form.PanelObjects(row).TrialDisable = True
            form.PanelObjects(row).ValueArray = New Object() {"99"}

            form.RunProcedure()

            Assert.NotNull(ProcedureDispatch.LastNotice)
            Assert.Contains("not available", ProcedureDispatch.LastNotice)
            Assert.Contains("NoteWriter", ProcedureDispatch.LastNotice)
            Assert.Contains("Procedure id: " & id, ProcedureDispatch.LastNotice)
            Assert.Equal(form.PanelObjects(row).DataArray(0), form.PanelObjects(row).ValueArray(0))
            Assert.Equal(id, GlobalState.LastProcIdNum)
            ' The run finished: the window takes the next Calculate.
            Assert.Equal(0, GlobalState.ProcessingState)
            Assert.False(form.StopFlag)
        Finally
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RunProcedureWhileARunIsUnderWayDispatchesNothing()
        Dim form As PanelFrm = OpenProcedure(ConstantTable2.ConstantHashValue(55))
        Try
            form.StopFlag = True

            form.RunProcedure()

            Assert.Null(ProcedureDispatch.LastNotice)
            Assert.Equal(0, GlobalState.ProcessingState)
            Assert.True(form.StopFlag)
        Finally
            GlobalState.ProcessingState = 0
            form.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RunProcedureDispatchesAgainAfterARunThatThrew()
        Dim id As Integer = ConstantTable2.ConstantHashValue(55)
        Dim form As PanelFrm = OpenProcedure(id)
        Dim container As Control = GlobalState.PanelContainers(id)
        Try
            ' The run fails after the dispatch: focusing the procedure's container throws.
            GlobalState.PanelContainers(id) = Nothing
            Assert.Throws(Of NullReferenceException)(Sub() form.RunProcedure())
            GlobalState.PanelContainers(id) = container
            ProcedureDispatch.LastNotice = Nothing

            form.RunProcedure()

            Assert.NotNull(ProcedureDispatch.LastNotice)
            Assert.Equal(0, GlobalState.ProcessingState)
            Assert.False(form.StopFlag)
            Assert.True(form.ButtonGreen1.Enabled)
        Finally
            GlobalState.PanelContainers(id) = container
            GlobalState.ProcessingState = 0
            form.Dispose()
        End Try
    End Sub

End Class
