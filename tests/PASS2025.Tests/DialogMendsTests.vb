Imports PASS_2025

''' <summary>
''' Small dialogs driven through their own buttons and menu items: the favourites list's move-up
''' button, the gradient window's preset menu commands and the input box's OK and Cancel buttons.
''' Modal windows are answered from their own message loop.
''' </summary>
Public Class DialogMendsTests

    ''' <summary>Runs answer on the first visible window of type T, once, from a timer.</summary>
    Private Shared Function Answer(Of T As Form)(ByVal act As Action(Of T)) As Timer
        ' The timer polls every 50 ms. A Windows Forms timer ticks from the UI thread's message
        ' loop, so it keeps firing while a modal window's own loop is running.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    ' Finds the first open window of type T that is visible. If
                                    ' none is showing yet, the tick returns and the check repeats
                                    ' on the next tick.
                                    Dim w As T = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
                                    If w Is Nothing Then Return
                                    ' Stopping before act makes the action run only once, even
                                    ' when act takes longer than one interval.
                                    closer.Stop()
                                    act(w)
                                End Sub
        closer.Start()
        Return closer
    End Function

    <Fact>
    Public Sub FavoritesMoveUpMovesTheSelectedProcedureUpAndKeepsTheWindowOpen()
        ProgramUnderTest.StartBehindTheGate()
        Dim first As Integer = ConstantTable2.ConstantHashValue(55)
        ' second is the lowest procedure index from 1 up that differs from first and has a title.
        ' For example, if first is 3 and procedure 1 has a title, second is 1.
        Dim second As Integer = Enumerable.Range(1, GlobalState.Procedures.GetUpperBound(0)).First(Function(i) i <> first AndAlso Not String.IsNullOrEmpty(GlobalState.Procedures(i).Title))
        ' Entry 0 of FavoriteItems is Nothing and the later entries hold procedure indices as
        ' strings. The list's row 0 shows entry 1.
        GlobalState.FavoriteItems = {Nothing, CStr(first), CStr(second)}
        Dim editor As New FavoritesFrm()
        Try
            editor.Show()
            ' With row 1 selected, Move Up swaps rows 0 and 1, and the selection follows the moved
            ' entry to row 0.
            editor.FavoritesList.SelectedIndex = 1
            editor.MoveUpButton.PerformClick()
            Assert.True(editor.Visible)
            Assert.Equal(GlobalState.Procedures(second).Title, editor.FavoritesList.Items(0))
            Assert.Equal(GlobalState.Procedures(first).Title, editor.FavoritesList.Items(1))
            Assert.Equal(0, editor.FavoritesList.SelectedIndex)
            ' The top entry stays where it is.
            editor.MoveUpButton.PerformClick()
            Assert.Equal(GlobalState.Procedures(second).Title, editor.FavoritesList.Items(0))
            ' Closing writes the reordered list back into FavoriteItems, with Nothing still at
            ' entry 0.
            editor.CloseButton.PerformClick()
            Assert.Equal({Nothing, CStr(second), CStr(first)}, GlobalState.FavoriteItems)
        Finally
            ' Clears the favourites so that later tests start without them.
            GlobalState.FavoriteItems = Nothing
            editor.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub GradientPresetCommandsDoNotSetTheStopPositionFromTheirCaption()
        ProgramUnderTest.StartBehindTheGate()
        Using Frm As New GradientFrm()
            ' The spin box is set to 25 before the commands run, so any command that changed the
            ' position would show here.
            Frm.PositionSpinBox.Value = 25
            For Each Item As ToolStripMenuItem In {Frm.SavePresetMenuItem, Frm.SortStopsMenuItem, Frm.ReverseMenuItem, Frm.ClearMenuItem}
                Item.PerformClick()
            Next
            Assert.Equal(25D, Frm.PositionSpinBox.Value)
        End Using
    End Sub

    <Fact>
    Public Sub InputBoxOkReturnsTheTextAndCancelKeepsTheInput()
        ProgramUnderTest.StartBehindTheGate()
        Dim Input As String = "unchanged"
        ' The answer must be scheduled before ShowInputBox, because that call blocks until its
        ' window closes. The timer then acts from inside the window's modal loop.
        Answer(Of InputBoxFrm)(Sub(w)
                                   ' The text box is found by name, searching all nested controls.
                                   w.Controls.Find("TextBoxN", True).Single().Text = "typed"
                                   w.OkButton.PerformClick()
                               End Sub)
        Assert.True(InputBoxFrm.ShowInputBox("Caption", Input))
        Assert.Equal("typed", Input)

        Input = "unchanged"
        Answer(Of InputBoxFrm)(Sub(w)
                                   w.Controls.Find("TextBoxN", True).Single().Text = "typed"
                                   w.CancelButton2.PerformClick()
                               End Sub)
        ' After Cancel, the call returns False and Input keeps the value it was given.
        Assert.False(InputBoxFrm.ShowInputBox("Caption", Input))
        Assert.Equal("unchanged", Input)
    End Sub

End Class
