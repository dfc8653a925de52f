''' <summary>
''' Fills four spin boxes, four check boxes and four pairs of line shapes from the iExtend and
''' iExtendActive arrays of _settings, and pushes those settings back through PlotStyleSetters on
''' reset. When _suppressEvents is false, loading also wires the spin boxes and the apply and close
''' buttons to their handlers.
''' </summary>
Public Class AxisExtendFrm2
    Private _suppressEvents As Boolean
    Friend _isReady As Boolean
    Friend _settings As ChartModel.MetaType
    Friend _titleText As String
    Friend _stateCode As Integer
    Private _spareCode As Integer

#Region "Reset"
    Public Sub GhostReset()
        ApplySettings()
    End Sub

    Private Sub ApplySettings()
        PlotStyleSetters.ApplyMetaType(_suppressEvents, _stateCode, _settings)
    End Sub
#End Region

#Region "Formload"

    Private Sub LoadValues()
        ' Set Variables for all items.
        Me.Text = _titleText
        ' The spin boxes are not filled in index order: One reads index 1, Two index 0, Four index
        ' 3 and Three index 2.
        SetSpinValue(ExtendSpinOne, _settings.iExtend(1))
        SetSpinValue(ExtendSpinTwo, _settings.iExtend(0))
        SetSpinValue(ExtendSpinFour, _settings.iExtend(3))
        SetSpinValue(ExtendSpinThree, _settings.iExtend(2))
        ' The checks map index 0 to Two, 1 to One, 3 to Three and 2 to Four, which differs from
        ' the spin mapping for indexes 2 and 3.
        SetCheckValue(ExtendCheckTwo, _settings.iExtendActive(0))
        SetCheckValue(ExtendCheckOne, _settings.iExtendActive(1))
        SetCheckValue(ExtendCheckThree, _settings.iExtendActive(3))
        SetCheckValue(ExtendCheckFour, _settings.iExtendActive(2))
        SetBorderPair(ChartLine64, ChartLine62, _settings.iExtendActive(0))
        SetBorderPair(ChartLine53, ChartLine63, _settings.iExtendActive(1))
        SetBorderPair(ChartLine61, ChartLine65, _settings.iExtendActive(2))
        SetBorderPair(ChartLine60, ChartLine72, _settings.iExtendActive(3))
        If Not _suppressEvents Then
            AddHandler ApplyButton.Click, AddressOf NavButton_Click
            AddHandler CloseButton.Click, AddressOf NavButton_Click
        End If
    End Sub

    Private Sub SetBorderPair(ByRef A As Microsoft.VisualBasic.PowerPacks.LineShape, ByRef B As Microsoft.VisualBasic.PowerPacks.LineShape, d As Integer)
        ' Any nonzero flag counts as active. For example, 1 or -1 draws both lines solid black,
        ' while 0 draws them dashed silver.
        If d <> 0 Then
            A.BorderColor = Color.Black
            B.BorderColor = Color.Black
            A.BorderStyle = Drawing2D.DashStyle.Solid
            B.BorderStyle = Drawing2D.DashStyle.Solid
            Exit Sub
        End If
        A.BorderColor = Color.Silver
        B.BorderColor = Color.Silver
        A.BorderStyle = Drawing2D.DashStyle.Dash
        B.BorderStyle = Drawing2D.DashStyle.Dash
    End Sub

    Private Sub SetSpinValue(ByRef A As GALVITRO2.SpinBoxNC, B As Integer)
        ' Value adjust for Thicknesss
        If Not _suppressEvents Then
            ' The handler is attached before Value is assigned, so the initial assignment runs
            ' with the handler already in place.
            AddHandler A.ValueChanged, AddressOf Spin_ValueChanged
        End If
        A.Value = B
    End Sub

#End Region


End Class
