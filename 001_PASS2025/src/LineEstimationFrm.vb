' Keeps the form's selection state in fields and, whenever a selection combo changes, passes all
' of that state to PlotDrawingHelpers.ApplyScatterPlotRange through UpdateSG. The spin box helpers
' attach the shared value-changed handler before the form counts as loaded, and fall back to the
' box's minimum when a value cannot be assigned. A moved splitter is capped at SplitterPosition0,
' and the resulting distance is stored and reused for layout.
Imports GALVITRO
Public Class LineEstimationFrm
    Friend _isDirty As Boolean
    Friend _primaryIndex, _secondaryIndex, _inputA, SelectedDataLogger_Index As Integer
    Friend _rate As Double
    Friend Channel As Integer
    Friend Signal1 As Integer
    Private Signal2 As Integer
    Private SplitterPositionTRF As Integer
    Private SplitterPosition0 As Integer
    Private _isLoaded As Boolean

    Public Sub New()
        InitializeComponent()
        AddHandler ActionButton.Click, AddressOf ActionButton_Click
    End Sub

    Private Sub UpdateSG()
        ' Passes every cached index, the rate and the loaded flag in one call, so each combo
        ' handler only has to update its own field before calling this.
        PlotDrawingHelpers.ApplyScatterPlotRange(_isLoaded, Signal1, _primaryIndex, _secondaryIndex, _inputA, SelectedDataLogger_Index, _rate)
    End Sub
    ''' <summary>
    ''' The handler is hooked only while _isLoaded is False. If assigning the value throws, the box
    ''' is set to its Minimum and the exception goes no further.
    ''' </summary>
    Private Sub SetSpinBoxValue(ByRef SpinBoxNC As SpinBoxNC, ByVal SpinBoxValue As Integer)
        If Not _isLoaded Then
            AddHandler SpinBoxNC.ValueChanged, AddressOf SpinBoxNumber_ValueChanged
        End If
        Try
            SpinBoxNC.Value = SpinBoxValue
        Catch ex As Exception
            SpinBoxNC.Value = SpinBoxNC.Minimum
        End Try
    End Sub
    ''' <summary>
    ''' Works like SetSpinBoxValue but converts the Double with CDec first, so a value that fails to
    ''' convert or assign also ends at Minimum.
    ''' </summary>
    Private Sub SetSpinBoxValueDbl(ByRef SpinBoxNC As SpinBoxNC, ByVal SpinBoxValue As Double)
        If Not _isLoaded Then
            AddHandler SpinBoxNC.ValueChanged, AddressOf SpinBoxNumber_ValueChanged
        End If
        Try
            SpinBoxNC.Value = CDec(SpinBoxValue)
        Catch ex As Exception
            SpinBoxNC.Value = SpinBoxNC.Minimum
        End Try
    End Sub

    Private Sub ModeCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ModeCombo.SelectedIndexChanged
        _primaryIndex = ModeCombo.SelectedIndex : UpdateSG()
    End Sub

    Private Sub SecondaryCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles SecondaryCombo.SelectedIndexChanged
        _secondaryIndex = SecondaryCombo.SelectedIndex : UpdateSG()
    End Sub

    Private Sub PrimaryCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles PrimaryCombo.SelectedIndexChanged
        _primaryIndex = PrimaryCombo.SelectedIndex : UpdateSG()
    End Sub

    Private Sub UnitCombo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles UnitCombo.SelectedIndexChanged
        ' Writes _primaryIndex, the same field that ModeCombo and PrimaryCombo write, so whichever
        ' of the three changed last decides its value.
        _primaryIndex = UnitCombo.SelectedIndex : UpdateSG()
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub MainSplitter_SizeChanged(sender As Object, e As EventArgs)
        WindowHelpers.SetSpinBoxSplitterDistance(SplitterPositionTRF, MainSplitter)
    End Sub

    Private Sub MainSplitter_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles MainSplitter.SplitterMoved
        If _isLoaded Then
            ' For example, with SplitterPosition0 = 200, a drag to 260 resets the distance to 200,
            ' and 200 is then stored in SplitterPositionTRF.
            If MainSplitter.SplitterDistance > SplitterPosition0 Then
                MainSplitter.SplitterDistance = SplitterPosition0
            End If
            SplitterPositionTRF = MainSplitter.SplitterDistance
            WindowHelpers.SetSpinBoxSplitterDistance(SplitterPositionTRF, MainSplitter)
        End If
    End Sub

    Private Sub LineEstimationFrm_FormClosing(sender As Object, e As System.ComponentModel.CancelEventArgs)
        Dim description As String = ""
        ' Sends an empty description, keyed by the first entry of
        ' ConstantTable2.ConstantHashValue.
        WindowMessenger.SendText(description, ConstantTable2.ConstantHashValue(0))
    End Sub
End Class
