''' <summary>
''' The colour dialog's constructor and the names its code reads that no declaration holds.
''' </summary>
Partial Class FillColorFrm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' HandleStateChanged handles PositionInput.ValueChanged. The spin box it stands for is the
        ' one with the default 0 to 100 range and the eleven-value menu, the stop position in per
        ' cent (GetNewPosition keeps a position between 0 and 1 with two decimals).
        PositionInput = AlphaSpinBox
    End Sub

    ''' <summary>The round marker on the gradient track; BringButtonsToFront raises it above the stop buttons.</summary>
    Private ReadOnly Property PreviewShape As Microsoft.VisualBasic.PowerPacks.OvalShape
        Get
            Return OvalShape1
        End Get
    End Property

    ''' <summary>The gradient track (its lines and marker), shown only while the fill is a gradient.</summary>
    Private ReadOnly Property PreviewArea As GALVITRO2.PanelNC
        Get
            Return ColorPanel
        End Get
    End Property

End Class
