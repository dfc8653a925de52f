<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LineDetailFrm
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
    Friend WithEvents ContentPanel As System.Windows.Forms.Panel
    Friend WithEvents ApplyButton As GALVITRO2.ButtonNC
    Friend WithEvents CancelButton As GALVITRO2.ButtonNC
    Friend WithEvents LeftPanel As GALVITRO2.PanelNC
    Friend WithEvents RightPanel As GALVITRO2.PanelNC
    Friend WithEvents StyleSplitButton As GALVITRO2.SplitButton
    Friend WithEvents StyleHeading As GALVITRO2.HeadingLine
    Friend WithEvents ColorRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents ColorRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents ColorPanel As GALVITRO2.PanelNC
    Friend WithEvents WidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents WidthHeading As GALVITRO2.HeadingLine
    Friend WithEvents WidthRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents WidthRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents WidthPanel As GALVITRO2.PanelNC
    Friend WithEvents ArrowHeading As GALVITRO2.HeadingLine
    Friend WithEvents ArrowRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowRadioThree As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowSplitButton As GALVITRO2.SplitButton
    Friend WithEvents ArrowPanel As GALVITRO2.PanelNC
    Friend WithEvents ArrowRadioFour As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowRadioFive As GALVITRO2.RadioButtonNC
    Friend WithEvents ArrowRadioSix As GALVITRO2.RadioButtonNC
    Friend WithEvents FillSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FillPanel As GALVITRO2.PanelNC
    Friend WithEvents LineWidthSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents FillRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents FillRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents DashPanel As GALVITRO2.PanelNC
    Friend WithEvents DashRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents DashRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents PreviewBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewDropDown As GALVITRO2.DropDownButton
    Friend WithEvents PreviewButton As GALVITRO2.ButtonNC
    Friend WithEvents PreviewLabelOne As GALVITRO2.LabelNC
    Friend WithEvents PreviewLabelTwo As GALVITRO2.LabelNC
    Friend WithEvents SampleBorder As GALVITRO2.PanelBlueBorder
    Friend WithEvents SamplePictureOne As GALVITRO2.PictureBoxNC
    Friend WithEvents SampleBorderTwo As GALVITRO2.PanelBlueBorder
    Friend WithEvents SamplePictureTwo As GALVITRO2.PictureBoxNC
    Friend WithEvents SamplePanelOne As GALVITRO2.PanelNC
    Friend WithEvents SamplePanelTwo As GALVITRO2.PanelNC
    Friend WithEvents SymbolSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SymbolRadioOne As GALVITRO2.RadioButtonNC
    Friend WithEvents SymbolRadioTwo As GALVITRO2.RadioButtonNC
    Friend WithEvents SymbolLabel As GALVITRO2.LabelNC
    Friend WithEvents BeginArrowDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowDropDown As GALVITRO2.DropDownButton
    Friend WithEvents EndArrowLabel As GALVITRO2.LabelNC
    Friend WithEvents SymbolDropDown As GALVITRO2.DropDownButton
    Friend WithEvents UnderlineOne As GALVITRO2.HeadingUnderline
    Friend WithEvents UnderlineTwo As GALVITRO2.HeadingUnderline
    Friend WithEvents UnderlineThree As GALVITRO2.HeadingUnderline
    Friend WithEvents UnderlineFour As GALVITRO2.HeadingUnderline
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents FooterLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterPanelTwo As GALVITRO2.PanelNC
    Friend WithEvents FooterLabelTwo As GALVITRO2.LabelNC
End Class
