' Lets the user set the rotation, elevation and viewer rotation of a 3D chart, either by hand or
' by animating them on a timer. On each tick, enabled angles are stepped by their scroll-bar
' amounts and wrapped into the matching spin-box range. The setter helpers attach the shared spin,
' scroll and button handlers only while _handlersAttached is False. Update_SliderDisplay applies
' the layout to this form's chart and, for one form type, rebuilds the 3D scatter plot form with a
' clone of the layout.
Partial Public Class MetaDisplay3DFrm

#Region "Form Declarations"

    ''' <summary>
    ''' While False, each Set…Value helper wires its control to the shared handlers; set it True
    ''' once wiring is done so that later calls only assign values.
    ''' </summary>
    Friend _handlersAttached As Boolean

    Private _axisToggles As Boolean()

    Private _formLoaded As Boolean

    Private _metasLoaded As Boolean

    'Structure Orientation cluster
    Friend _layout3D As ChartStyler.Layout3DStructure

    Private _isUpdating As Boolean

    Private _isDragging As Boolean

    Private _splitterMoved As Boolean

    'needed to prevent unwanted event firing when first displaying
    Private _comboboxHasStarted As Boolean

    'form type enumerator 
    Friend _formType As Enums._FormType

    ''' <summary>
    ''' Passed to ApplyLayout3D, and a value of 1 lets the timer step rotation and elevation even
    ''' when RotationRadio is unchecked.
    ''' </summary>
    Friend _chartIndex As Integer

    Private _isClosing As Boolean

    Friend _pendingOrientation As Integer

    Friend _pendingLayer As Integer

#End Region

    Public Sub New()
        InitializeComponent()
        AddHandler ApplyCheckBox.CheckedChanged, AddressOf ApplyCheckBox_CheckedChanged
        AddHandler ChartControl.MouseUp, AddressOf ChartControl_MouseUp
        AddHandler ChartControl.MouseMove, AddressOf ChartControl_MouseMove
        AddHandler HelpButton.Click, AddressOf HelpButton_Click
        AddHandler MainSplitContainer.SplitterMoved, AddressOf MainSplitContainer_SplitterMoved
    End Sub

    Private Sub OkButton_Click(sender As Object, e As EventArgs) Handles OkButton.Click 'the close button of the form
        Me.Close()
    End Sub

    Private Sub RefreshTimer_Tick(sender As Object, e As EventArgs) Handles RefreshTimer.Tick
        With _layout3D
            If RotationEnabledCheck.Checked Then
                ' Rotation only changes when RotationRadio is checked or _chartIndex is 1;
                ' otherwise only the wrap below runs. With rotation 10, step 5 and direction index
                ' 0, the next value is 15.
                If RotationRadio.Checked Or _chartIndex = 1 Then
                    If RotationDirectionBox.SelectedIndex = 0 Then
                        .Rotation += RotationStepScrollBar.Value
                    Else
                        .Rotation -= RotationStepScrollBar.Value
                    End If
                End If

                ChartStyler.WrapIntoRange(CSng(RotationSpin.Minimum), CSng(RotationSpin.Maximum), .Rotation, RotationSpin.Value)
            End If

            If ElevationEnabledCheck.Checked Then
                If RotationRadio.Checked Or _chartIndex = 1 Then
                    If ElevationDirectionBox.SelectedIndex = 0 Then
                        .Elevation += ElevationStepScrollBar.Value
                    Else
                        .Elevation -= ElevationStepScrollBar.Value
                    End If
                End If

                ChartStyler.WrapIntoRange(CSng(ElevationSpin.Minimum), CSng(ElevationSpin.Maximum), .Elevation, ElevationSpin.Value)
            End If

            ' Unlike the other two angles, viewer rotation is stepped whenever its checkbox is
            ' checked, whatever RotationRadio or _chartIndex hold.
            If ViewerRotationEnabledCheck.Checked Then
                If ViewerDirectionBox.SelectedIndex = 0 Then
                    .ViewerRotation += ViewerStepScrollBar.Value
                Else
                    .ViewerRotation -= ViewerStepScrollBar.Value
                End If

                ChartStyler.WrapIntoRange(CSng(ViewerRotationSpin.Minimum), CSng(ViewerRotationSpin.Maximum), .ViewerRotation, ViewerRotationSpin.Value)
            End If
        End With

    End Sub

#Region "Initialise Orientation Cluster"

    Private Sub SetCommandButtonValue(ByRef cmd As GALVITRO2.SpinBoxNC, bValue As Double)
        If Not _handlersAttached = True Then
            AddHandler cmd.ValueChanged, AddressOf SpinBox_ValueChanged
        End If
        cmd.Value = bValue
    End Sub

    Private Sub SetScrollBarValue(ByRef sb As HScrollBar, bValue As Double)
        ' Assigning Value in code does not raise the WinForms Scroll event, so ScrollBar_Scroll
        ' only sees user scrolling.
        If Not _handlersAttached = True Then
            AddHandler sb.Scroll, AddressOf ScrollBar_Scroll
        End If
        sb.Value = bValue
    End Sub

    Private Sub SetButtonValue(ByRef cmd As Button)
        If Not _handlersAttached = True Then AddHandler cmd.Click, AddressOf Button_Click
    End Sub


    'Keeps the orientation values within the spin box ranges and shows them
    Public Sub UpdateOrientationControls()
        With _layout3D
            ChartStyler.WrapIntoRange(CSng(RotationSpin.Minimum), CSng(RotationSpin.Maximum), .Rotation, RotationSpin.Value)
            ChartStyler.WrapIntoRange(CSng(ElevationSpin.Minimum), CSng(ElevationSpin.Maximum), .Elevation, ElevationSpin.Value)
            ChartStyler.WrapIntoRange(CSng(ViewerRotationSpin.Minimum), CSng(ViewerRotationSpin.Maximum), .ViewerRotation, ViewerRotationSpin.Value)
        End With
    End Sub

#End Region


    ' update 3d chart rotation
    Private Sub Update_SliderDisplay(Optional ByVal CheckAndApply As Boolean = False)
        ' Nothing is applied or propagated until this flag is set. With CheckAndApply left False,
        ' only the propagation below runs.
        If _comboboxHasStarted Then
            If CheckAndApply Then
                ChartStyler.ApplyLayout3D(_chartIndex, _layout3D, ChartControl.Charts(0))

                'Refresh display
                ChartControl.Refresh()
            End If

            Select Case _formType
                Case NumericConstants.GetValue(88)
                    ' The scatter form receives the result of Clone rather than this form's
                    ' structure. UpdateMode is held at 1 only for the duration of RebuildChart.
                    FormRegistry.AppState.ScatterPlot3DForm.ScatterPlot.Layout3D = CType(_layout3D.Clone(), ChartStyler.Layout3DStructure)
                    FormRegistry.AppState.ScatterPlot3DForm.UpdateMode = 1
                    FormRegistry.AppState.ScatterPlot3DForm.RebuildChart()
                    FormRegistry.AppState.ScatterPlot3DForm.UpdateMode = 0
                    ChartStyler.ApplyLayout3D(_chartIndex, _layout3D, FormRegistry.AppState.ScatterPlot3DForm.ChartControl.Charts(0))
                    FormRegistry.AppState.ScatterPlot3DForm.ChartControl.Refresh()
            End Select

        End If
    End Sub

    Private Sub Timer_Enable()
        ' The timer runs only while IsRotationActive returns True, so every tick has at least one
        ' animation to step.
        If IsRotationActive() Then
            RefreshTimer.Start()
        Else
            RefreshTimer.Stop()
        End If
    End Sub

End Class
