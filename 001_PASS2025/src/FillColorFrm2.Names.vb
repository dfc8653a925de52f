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

End Class
