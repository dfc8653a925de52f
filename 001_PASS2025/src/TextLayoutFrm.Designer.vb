<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextLayoutFrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents TopBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents BottomBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents HeaderPanel As GALVITRO2.PanelNC
    Friend WithEvents TitleLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents OkButton As GALVITRO2.ButtonNC
    Friend WithEvents ShiftVerticalBox As GALVITRO2.SpinBoxNC
    Friend WithEvents ShiftHorizontalBox As GALVITRO2.SpinBoxNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents GroupPanelOne As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelTwo As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelThree As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelFour As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelFive As GALVITRO2.PanelNC
    Friend WithEvents MarginAboveBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GroupPanelSix As GALVITRO2.PanelNC
    Friend WithEvents HeadingUnderlineOne As GALVITRO2.HeadingUnderline
    Friend WithEvents HeadingUnderlineTwo As GALVITRO2.HeadingUnderline
    Friend WithEvents GroupPanelSeven As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelEight As GALVITRO2.PanelNC
    Friend WithEvents HortAlignCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents GroupPanelNine As GALVITRO2.PanelNC
    Friend WithEvents LabelThree As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineThree As GALVITRO2.HeadingUnderline
    Friend WithEvents GroupPanelTen As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelEleven As GALVITRO2.PanelNC
    Friend WithEvents RotationSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents GroupPanelTwelve As GALVITRO2.PanelNC
    Friend WithEvents LabelFour As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineFour As GALVITRO2.HeadingUnderline
    Friend WithEvents GroupPanelThirteen As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelFourteen As GALVITRO2.PanelNC
    Friend WithEvents RotationComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents GroupPanelFifteen As GALVITRO2.PanelNC
    Friend WithEvents LabelFive As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineFive As GALVITRO2.HeadingUnderline
    Friend WithEvents GroupPanelSixteen As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelSeventeen As GALVITRO2.PanelNC
    Friend WithEvents GroupPanelEighteen As GALVITRO2.PanelNC
    Friend WithEvents LabelSix As GALVITRO2.LabelNC
    Friend WithEvents LabelSeven As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineSix As GALVITRO2.HeadingUnderline
    Friend WithEvents LocationHBox As GALVITRO2.TextBoxNC
    Friend WithEvents LocationVBox As GALVITRO2.TextBoxNC
    Friend WithEvents LabelEight As GALVITRO2.LabelNC
    Friend WithEvents GroupPanelNineteen As GALVITRO2.PanelNC
    Friend WithEvents CheckBoxOne As GALVITRO2.CheckBoxNC
    Friend WithEvents RotationUpDown As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelNine As GALVITRO2.LabelNC
    Friend WithEvents LayoutTypeCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents LabelTen As GALVITRO2.LabelNC
    Friend WithEvents HeadingUnderlineSeven As GALVITRO2.HeadingUnderline
    Friend WithEvents MarginBelowBox As GALVITRO2.SpinBoxNC
    Friend WithEvents LabelEleven As GALVITRO2.LabelNC
End Class
