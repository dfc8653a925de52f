' Sets up the form's combo boxes, spin boxes and text boxes and keeps its split container's
' divider within a limit. When UseUnmodified is False, the setup helpers attach change and leave
' handlers and fill combo lists before writing each initial value. When it is True, they only
' write values, and splitter drags are capped and redrawn. GhostReset passes the flag, the axis
' index and both axis parameter sets to PlotStyleSetters.ApplyAxisParms.
#Region "Imports"

Imports GALVITRO

Imports System.Drawing.Drawing2D
Imports System.ComponentModel.Design

#End Region

Public Class TicksScaleNumberFrm2

    Inherits System.Windows.Forms.Form

    Private UseUnmodified As Boolean
    Friend _isModified As Boolean
    Friend _primaryAxisParms As ChartModel.AxisParmsType
    Friend _secondaryAxisParms As ChartModel.AxisParmsType
    Friend _pageLabel As String
    Friend _axisIndex As Integer
    Friend _tickCount As Integer
    Friend _selectedTick As Integer
    Private SplitterDistanceDefault As Integer
    Private SplitterDistance1 As Integer
    Private SplitterDistanceMin As Integer

    Public Sub GhostReset()
        SetGhostReset1()
    End Sub

    Private Sub SetGhostReset1()
        PlotStyleSetters.ApplyAxisParms(UseUnmodified, _axisIndex, _primaryAxisParms, _secondaryAxisParms)
    End Sub

    Private Sub CreateComboBox(ByRef InComboBox As ComboBoxNC, ByVal aMsgArray As String, ByVal aVar As Double)

        Dim ComboBoxToBe As ComboBox 'object to create controls with events
        ' Parses as (UseUnmodified = True) = False, so wiring happens only when UseUnmodified is
        ' False.
        If UseUnmodified = True = False Then
            AddHandler InComboBox.Leave, AddressOf ComboBoxNC_Leave1
            ComboBoxToBe = InComboBox
            WindowHelpers.PopulateComboBox(ComboBoxToBe, aMsgArray)
            AddHandler DirectCast(InComboBox, ComboBox).SelectedIndexChanged, AddressOf ComboBoxNC_SelectedIndexChanged
            InComboBox = ComboBoxToBe
        End If
        DirectCast(InComboBox, ComboBox).Text = ButtonImages.FormatOptionalNumber(aVar)
    End Sub

    Private Sub CreateComboBox3(ByRef InComboBox As ComboBoxNC, _
                         ByVal aMsgArray As String, ByVal aInt As Integer)

        Dim ComboBoxToBe As ComboBox 'object to create controls with events
        If UseUnmodified = True = False Then
            AddHandler DirectCast(InComboBox, ComboBox).SelectedIndexChanged, AddressOf ComboBoxNC_SelectedIndexChanged
            ComboBoxToBe = InComboBox
            WindowHelpers.PopulateComboBox(ComboBoxToBe, aMsgArray)
            InComboBox = ComboBoxToBe
        End If
        ' Must be -1 or a valid index into the populated list, or the assignment throws.
        DirectCast(InComboBox, ComboBox).SelectedIndex = aInt
    End Sub

    Private Sub CreateNumberBox(ByRef InNumberBox As SpinBoxNC, ByVal aIntV As Integer)

        If UseUnmodified = True = False Then
            AddHandler DirectCast(InNumberBox, NumericUpDown).ValueChanged, AddressOf NumericUpDownNC_ValueChanged
        End If

        ' Assigned after ValueChanged is wired, so a changed value fires the handler, and a value
        ' outside Minimum to Maximum throws.
        DirectCast(InNumberBox, NumericUpDown).Value = aIntV
    End Sub

    Private Sub CreateTextBox(ByVal aFlag As Integer, ByRef InTextBox As TextBoxNC, ByVal aString As String)

        If UseUnmodified = True = False Then

            ' Only flag 0 gets a Leave handler, and other flags just receive the text.
            Select Case aFlag

                Case 0

                    AddHandler InTextBox.Leave, AddressOf TextBoxNC_Leave

            End Select
        End If
        DirectCast(InTextBox, TextBox).Text = aString
    End Sub

    Private Sub RedrawNotesSplitter(sender As Object, e As EventArgs)

        ' Redraws using the stored SplitterDistance1, not the divider's current position.
        ChartRenderer.ResetAndRedrawTextControl(SplitterDistance1, MainSplitContainer)

    End Sub

    Private Sub TicksScaleNumberFrm2_MainSplitContainer_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles MainSplitContainer.SplitterMoved

        ' Only in value-only mode is the divider limited. If it is dragged to 200 with
        ' SplitterDistanceMin at 120, it snaps back to 120, and that position is stored and
        ' redrawn.
        If UseUnmodified = True Then
            If MainSplitContainer.SplitterDistance > SplitterDistanceMin Then MainSplitContainer.SplitterDistance = SplitterDistanceMin
            SplitterDistance1 = MainSplitContainer.SplitterDistance
            ChartRenderer.ResetAndRedrawTextControl(SplitterDistance1, MainSplitContainer)
        End If

    End Sub

End Class
