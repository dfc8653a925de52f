' Holds the histogram-tick settings for a form and connects them to its controls and the plotter.
' The setup helpers attach event handlers only while Initialized is False, but they write the
' given value into the control on every call. GhostReset sends the current field values to
' HistogramPlotter.ApplyFrameSettings. The splitter handler keeps the stored splitter distance in
' step with the form, and closing the form sends a note through WindowMessenger.
Imports GALVITRO

Partial Public Class TicksHistoFrm

    ''' <summary>
    ''' Public entry point that applies the current frame settings through the private reset
    ''' routine.
    ''' </summary>
    Public Sub GhostReset()
        Call GhostResetTicksHisto()
    End Sub

    Private Sub GhostResetTicksHisto()

        ' Passes the fields as they stand at call time, together with Initialized, so any field
        ' changed before this call is what gets applied.
        Call HistogramPlotter.ApplyFrameSettings(Initialized, BinCount, MajorTicks, TickStep, DecimalDigits, MinorTicks, XAxisParms, YAxisParms)

    End Sub

    Private Initialized As Boolean

    Friend IsDirty As Boolean

    Friend XAxisParms As ChartModel.AxisParmsType
    Friend YAxisParms As ChartModel.AxisParmsType
    Friend SourceName As String

    Friend BinCount As Integer
    Friend MinTick As Integer
    Friend MaxTick As Integer
    Friend TickStep As Integer
    Friend MajorTicks As Integer
    Friend MinorTicks As Integer
    Friend DecimalDigits As Integer

    ''' <summary>
    ''' Attaches the Leave and selection handlers and fills the list only before initialization, so
    ''' repeated calls do not add duplicate handlers; the Double value is shown as formatted text.
    ''' </summary>
    Private Sub SetupComboBoxItems(ByRef PropertyObject As ComboBoxNC, ByVal InitialString As String, ByVal PropertyValueToSet As Double)
        If Initialized = False Then
            AddHandler PropertyObject.Leave, AddressOf PropertyComboBoxList_Leave
            AddHandler PropertyObject.SelectedIndexChanged, AddressOf ComboBoxList_SelectedIndexChanged
            Call WindowHelpers.PopulateComboBox(PropertyObject, InitialString)
        End If
        PropertyObject.Text = ButtonImages.FormatOptionalNumber(PropertyValueToSet)
    End Sub
    ''' <summary>
    ''' This Integer overload sets SelectedIndex rather than Text, so the value is a list position,
    ''' and no Leave handler is attached.
    ''' </summary>
    Private Sub SetupComboBoxItems(ByRef PropertyObject As ComboBoxNC, ByVal InitialString As String, ByVal PropertyValueToSet As Integer)
        If Initialized = False Then
            AddHandler PropertyObject.SelectedIndexChanged, AddressOf ComboBoxList_SelectedIndexChanged
            Call WindowHelpers.PopulateComboBox(PropertyObject, InitialString)
        End If
        PropertyObject.SelectedIndex = PropertyValueToSet
    End Sub

    Private Sub SetupSpinBoxNC(ByRef PropertyObject As SpinBoxNC, ByVal PropertyValueToSet As Integer)
        If Initialized = False Then
            AddHandler PropertyObject.ValueChanged, AddressOf PropertySpinBoxNC_ValueChanged
        End If
        PropertyObject.Value = PropertyValueToSet
    End Sub
    ''' <summary>
    ''' Only ButtonIndex 0 gets a Leave handler; other indexes just receive the text.
    ''' </summary>
    Private Sub SetupTextBox(ByVal ButtonIndex As Integer, ByRef PropertyObject As TextBoxNC, ByVal PropertyValueToSet As String)
        If Initialized = False Then
            Select Case ButtonIndex
                Case 0
                    AddHandler PropertyObject.Leave, AddressOf PropertyTextBoxNC_Leave
            End Select
        End If
        PropertyObject.Text = PropertyValueToSet
    End Sub

#Region "FORM CONTROL"
    Private DefaultSplitPanel As Integer
    Private LowerErrorSplitPanel As Integer
    Private UpperErrorSplitPanel As Integer

    Private Sub TicksHistoFrm_Load(ByVal sender As Object, ByVal e As EventArgs)

        Call WindowHelpers.ApplySplitterDistance(LowerErrorSplitPanel, ContentSplitter2)

    End Sub

    Private Sub SplitContainer_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles ContentSplitter2.SplitterMoved

        If Initialized = True Then

            ' Clamps the drag, e.g. with UpperErrorSplitPanel 300 a drag to 350 is set back to
            ' 300.
            If ContentSplitter2.SplitterDistance > UpperErrorSplitPanel Then ContentSplitter2.SplitterDistance = UpperErrorSplitPanel

            ' Stores the clamped distance so it is what gets applied next.
            LowerErrorSplitPanel = ContentSplitter2.SplitterDistance

            Call WindowHelpers.ApplySplitterDistance(LowerErrorSplitPanel, ContentSplitter2)

        End If

    End Sub

    Private Sub TicksHistoFrm_FormClosing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim NoteText As String = ""

        ' Sends empty note text on close.
        Call WindowMessenger.SendText(NoteText, ConstantTable2.ConstantHashValue(0))

    End Sub

#End Region

#Region "DIALOG BOX BUTTONS PRESSED"

    Private Sub SpinBoxNC_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles BinSpinBox2.ValueChanged

    End Sub

#End Region

End Class
