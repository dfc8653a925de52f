' A form for the axis extend settings of a chart. On initialization it copies the four extend
' amounts and four active flags from _metaType into spin boxes and check boxes, and it colours
' paired line shapes to show which sides are active. When tpGhost is False it also wires
' spin-value changes and the OK and Cancel clicks to handlers. GhostReset passes tpGhost,
' _axisIndex and _metaType on to PlotDrawingHelpers.ApplyMetaSettings.
Imports GALVITRO
Imports Microsoft.VisualBasic.PowerPacks

Public Class AxisExtendFrm

#Region "Global"
    Private tpGhost As Boolean
    Friend _isDirty As Boolean
    ''' <summary>
    ''' A11_WaveExtendInitialize reads this field and _titleText, so both must be assigned before it
    ''' runs.
    ''' </summary>
    Friend _metaType As ChartModel.MetaType
    Friend _titleText As String
    Friend _axisIndex As Integer
    Private _storedValue As Integer
#End Region

#Region "GhostReset"
    Public Sub GhostReset()
        A10_ExtendReset()
    End Sub
#End Region

    Private Sub A10_ExtendReset()
        PlotDrawingHelpers.ApplyMetaSettings(tpGhost, _axisIndex, _metaType)
    End Sub

#Region "CW6"
    Private Sub A11_WaveExtendInitialize()
        Text = _titleText
        SetExtendSpin(ExtendXLeftSpin, _metaType.ExtendXLeft)
        SetExtendSpin(ExtendXRightSpin, _metaType.ExtendXRight)
        SetExtendSpin(ExtendYBottomSpin, _metaType.ExtendYBottom)
        SetExtendSpin(ExtendYTopSpin, _metaType.ExtendYTop)
        SetExtendCheck(ExtendXLeftCheck, _metaType.ExtendXLeftActive)
        SetExtendCheck(ExtendXRightCheck, _metaType.ExtendXRightActive)
        SetExtendCheck(ExtendYBottomCheck, _metaType.ExtendYBottomActive)
        SetExtendCheck(ExtendYTopCheck, _metaType.ExtendYTopActive)
        ' Each pair of lines follows one side's active flag, so a nonzero ExtendXLeftActive draws
        ' DiagramLine64 and DiagramLine62 in black.
        SetExtendLineStyle(DiagramLine64, DiagramLine62, _metaType.ExtendXLeftActive)
        SetExtendLineStyle(DiagramLine53, DiagramLine63, _metaType.ExtendXRightActive)
        SetExtendLineStyle(DiagramLine61, DiagramLine65, _metaType.ExtendYTopActive)
        SetExtendLineStyle(DiagramLine60, DiagramLine72, _metaType.ExtendYBottomActive)

        If Not tpGhost Then
            ' OK and Cancel share one handler, so any difference between them has to be found from
            ' the sender.
            AddHandler OkButton.Click, AddressOf A64_ExtendReflection
            AddHandler CancelButton.Click, AddressOf A64_ExtendReflection
        End If
    End Sub

    ''' <summary>
    ''' A nonzero flag gives black lines with style ConstantHashValue(0), and zero gives silver
    ''' lines with style ConstantHashValue(1), with both lines set identically.
    ''' </summary>
    Private Sub SetExtendLineStyle(ByRef firstLine As LineShape, ByRef secondLine As LineShape, ByVal isActive As Integer)
        If isActive <> 0 Then
            firstLine.BorderColor = Color.Black
            secondLine.BorderColor = Color.Black
            firstLine.BorderStyle = CType(NumericConstants.ConstantHashValue(0), System.Drawing.Drawing2D.DashStyle)
            secondLine.BorderStyle = CType(NumericConstants.ConstantHashValue(0), System.Drawing.Drawing2D.DashStyle)
        Else
            firstLine.BorderColor = Color.Silver
            secondLine.BorderColor = Color.Silver
            firstLine.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
            secondLine.BorderStyle = CType(NumericConstants.ConstantHashValue(1), System.Drawing.Drawing2D.DashStyle)
        End If
    End Sub

    Private Sub SetExtendSpin(ByRef WorkSpin As SpinBoxNC, ByVal extendValue As Integer)
        If Not tpGhost Then
            ' The handler is attached before Value is assigned, so the load itself can raise
            ' ValueChanged and run A63_WaveExtendUIInitialize.
            AddHandler WorkSpin.ValueChanged, AddressOf A63_WaveExtendUIInitialize
        End If
        WorkSpin.Value = extendValue
    End Sub

    Private Sub AxisExtendFrm_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' An empty message is sent with ConstantHashValue(0) as the code.
        Dim message As String = ""
        WindowMessenger.SendText(message, NumericConstants.ConstantHashValue(0))
    End Sub
#End Region
End Class
