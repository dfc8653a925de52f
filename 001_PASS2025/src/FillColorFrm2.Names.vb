''' <summary>
''' The fill dialog's constructor and the names its code reads that no declaration holds. The
''' builder in FillColorFrm2.vb (InitializeControls) is this form's InitializeComponent under
''' another name, so the compiler does not call it by itself: the constructor does.
''' </summary>
Partial Class FillColorFrm2
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeControls()
        ' HandleStateChanged handles avut.ValueChanged. The spin box it stands for is the one with
        ' the default 0 to 100 range and the eleven-value menu, the stop position in per cent
        ' (GetNewPosition keeps a position between 0 and 1 with two decimals).
        avut = HeightSpinBox
    End Sub

    ''' <summary>The round marker on the gradient track; BringButtonsToFront raises it above the stop buttons.</summary>
    Private ReadOnly Property avzb As Microsoft.VisualBasic.PowerPacks.OvalShape
        Get
            Return StopShape
        End Get
    End Property

    ''' <summary>The gradient track (its lines and marker), shown only while the fill is a gradient.</summary>
    Private ReadOnly Property avyu As GALVITRO2.PanelNC
        Get
            Return PreviewPanel
        End Get
    End Property

    ' The four image buttons repeat the last four entries of the colour menu (ImageButton1 has the
    ' same text entry as ThirdMenuItem). RelayClickFirst to RelayClickFourth press them in order.

    ''' <summary>The button RelayClickFirst presses.</summary>
    Private ReadOnly Property avwd As GALVITRO2.ButtonNC
        Get
            Return ImageButton1
        End Get
    End Property

    ''' <summary>The button RelayClickSecond presses.</summary>
    Private ReadOnly Property avwe As GALVITRO2.ButtonNC
        Get
            Return ImageButton2
        End Get
    End Property

    ''' <summary>The button RelayClickThird presses.</summary>
    Private ReadOnly Property avwf As GALVITRO2.ButtonNC
        Get
            Return ImageButton3
        End Get
    End Property

    ''' <summary>The button RelayClickFourth presses.</summary>
    Private ReadOnly Property avwc As GALVITRO2.ButtonNC
        Get
            Return ImageButton4
        End Get
    End Property

End Class
