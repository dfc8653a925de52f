Imports System.Reflection
Imports GALVITRO

''' <summary>
''' The drop-down chain of the control library: the button opens its window, a pick stores
''' SelectedIndex and raises the button's event, and Escape closes the window without a pick.
''' </summary>
Public Class GalvitroTests

    ''' <summary>
    ''' The recorder stores SelectedIndex at the moment each pick event fires, and counts how many
    ''' times the window closes.
    ''' </summary>
    Private Class Recorder
        Public Clicked As New List(Of Integer)
        Public CustomClicked As New List(Of Integer)
        Public Closed As Integer

        Public Sub New(ByVal btn As DropDownButton)
            AddHandler btn.ButtonClicked, Sub(s, e) Clicked.Add(DirectCast(s, DropDownButton).SelectedIndex)
            AddHandler btn.CustomButtonClicked, Sub(s, e) CustomClicked.Add(DirectCast(s, DropDownButton).SelectedIndex)
            AddHandler btn.DropDownClosed, Sub(s, e) Closed += 1
        End Sub
    End Class

    Private Shared Function NewButtonOnForm(ByVal split As Boolean, ByVal f As Form) As DropDownButton
        Dim btn As DropDownButton = If(split, New SplitButton, New DropDownButton)
        ' Three buttons in two columns take their captions from the semicolon-split text. With the
        ' custom "More" button added, the window holds four buttons.
        btn.ButtonCount = 3
        btn.ColumnCount = 2
        btn.ButtonTextString = "Red;Green;Blue"
        btn.CustomButtonShow = True
        btn.CustomButtonText = "More"
        f.Controls.Add(btn)
        ' The form is shown and messages are pumped so the button has a window handle before keys
        ' are sent to it.
        f.Show()
        Application.DoEvents()
        Return btn
    End Function

    ''' <summary>
    ''' Opens the window the way the Down key does and returns it.
    ''' </summary>
    Private Shared Function OpenWindow(ByVal btn As DropDownButton) As DropDownButtonWindow
        ' OnKeyDown is protected, so reflection calls it. Keys.Down opens the drop-down window.
        GetType(DropDownButton).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(btn, New Object() {New KeyEventArgs(Keys.Down)})
        Application.DoEvents()
        ' Single also checks that exactly one drop-down window is open.
        Return Application.OpenForms.OfType(Of DropDownButtonWindow)().Single()
    End Function

    <Theory>
    <InlineData(False, "Blue", 2)>
    <InlineData(True, "Blue", 2)>
    <InlineData(True, "More", -1)>
    Public Sub PickInWindowRaisesEventWithSelectedIndex(ByVal split As Boolean, ByVal pick As String, ByVal expected As Integer)
        Using f As New Form
            Dim btn As DropDownButton = NewButtonOnForm(split, f)
            Dim rec As New Recorder(btn)
            Dim w As DropDownButtonWindow = OpenWindow(btn)
            Assert.Equal(4, w.Controls.OfType(Of Button)().Count())

            ' "Blue" is index 2 of "Red;Green;Blue". The custom "More" button yields -1 and raises
            ' its own event instead.
            w.Controls.OfType(Of Button)().Single(Function(b) b.Text = pick).PerformClick()
            ' Pumping messages lets the window close and its events finish before the checks.
            Application.DoEvents()

            Assert.Equal(expected, btn.SelectedIndex)
            Assert.Equal(pick, btn.SelectedText)
            If expected = -1 Then
                Assert.Equal(New Integer() {-1}, rec.CustomClicked.ToArray())
                Assert.Empty(rec.Clicked)
            Else
                Assert.Equal(New Integer() {expected}, rec.Clicked.ToArray())
                Assert.Empty(rec.CustomClicked)
            End If
            ' A pick closes the window exactly once.
            Assert.Equal(1, rec.Closed)
            Assert.Empty(Application.OpenForms.OfType(Of DropDownButtonWindow)())
        End Using
    End Sub

    <Fact>
    Public Sub EscapeClosesWindowWithoutPick()
        Using f As New Form
            Dim btn As DropDownButton = NewButtonOnForm(False, f)
            ' 7 lies outside the three buttons and serves only as a marker showing that Escape
            ' leaves SelectedIndex unchanged.
            btn.SelectedIndex = 7
            Dim rec As New Recorder(btn)
            Dim w As DropDownButtonWindow = OpenWindow(btn)

            ' ProcessDialogKey is protected on Form. Calling it with Escape does what a real
            ' Escape keystroke does.
            GetType(Form).GetMethod("ProcessDialogKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(w, New Object() {Keys.Escape})
            Application.DoEvents()

            Assert.True(w.EscapePressed)
            Assert.Empty(rec.Clicked)
            Assert.Empty(rec.CustomClicked)
            Assert.Equal(7, btn.SelectedIndex)
            Assert.Equal(1, rec.Closed)
            Assert.Empty(Application.OpenForms.OfType(Of DropDownButtonWindow)())
        End Using
    End Sub

End Class
