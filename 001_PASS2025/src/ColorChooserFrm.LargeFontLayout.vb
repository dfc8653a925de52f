' Partial form class whose ApplyLayout method enlarges and repositions the colour chooser's
' swatches, colour boxes and colour list, but only when the global large-font setting is on. It is
' chained: PrimarySwatch is sized first, SecondarySwatch is placed from PrimarySwatch's new right
' edge, and ColorPanel is placed from SecondarySwatch, so reordering those steps would place
' controls using stale bounds.
Partial Public Class ColorChooserFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Being WithEvents, each field carries its Handles-clause event handlers, so assigning a
    ''' different control to a field moves those handlers onto the new control.
    ''' </summary>
    Friend WithEvents ColorSwatch111 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch211 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch310 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch410 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch510 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch610 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch710 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch83 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch93 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorSwatch103 As GALVITRO2.PictureBoxNC
    Friend WithEvents ColorLabel1 As GALVITRO2.LabelNC
    Friend WithEvents ColorLabel2 As GALVITRO2.LabelNC
    Friend WithEvents ColorLabel3 As GALVITRO2.LabelNC
    Friend WithEvents ColorTabs As GALVITRO2.TabControlNC
    Friend WithEvents PaletteTab As System.Windows.Forms.TabPage
    Friend WithEvents SpectrumTab As System.Windows.Forms.TabPage
    Friend WithEvents SwatchTab As System.Windows.Forms.TabPage
    Friend WithEvents ChannelLabel1 As GALVITRO2.LabelNC
    Friend WithEvents ChannelLabel2 As GALVITRO2.LabelNC
    Friend WithEvents ChannelLabel3 As GALVITRO2.LabelNC
    Friend WithEvents ChannelSpin1 As GALVITRO2.SpinBoxNC
    Friend WithEvents ChannelSpin2 As GALVITRO2.SpinBoxNC
    Friend WithEvents ChannelSpin3 As GALVITRO2.SpinBoxNC
    Friend WithEvents HeaderLabel As GALVITRO2.LabelNC
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents PreviewPanel As GALVITRO2.PanelNC
    Friend WithEvents PreviewBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents FormBackPanel2 As GALVITRO2.PanelFormBack
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents SideBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents InnerPanel As GALVITRO2.PanelNC
    Friend WithEvents OuterPanel As GALVITRO2.PanelNC
    Friend WithEvents ListTab As System.Windows.Forms.TabPage
    Friend WithEvents ListLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorList As GALVITRO2.ListBoxColors

    ''' <summary>
    ''' Every control it touches must already exist, or a NullReferenceException follows. When
    ''' UseLargeFonts is False it does nothing, leaving the current sizes and positions unchanged.
    ''' </summary>
    Private Sub ApplyLayout()

        If GlobalState.DisplaySettings.UseLargeFonts Then

            PrimarySwatch.Size = New Size(NumericConstants.ConstantHashValue(156), NumericConstants.ConstantHashValue(156))

            ' This must come after PrimarySwatch is resized, because Right is Left plus the new
            ' width.
            SecondarySwatch.Left = PrimarySwatch.Right + NumericConstants.ConstantHashValue(25)
            SecondarySwatch.Top = PrimarySwatch.Top
            SecondarySwatch.Size = New Size(NumericConstants.ConstantHashValue(23), NumericConstants.ConstantHashValue(156))

            ColorPanel.Left = SecondarySwatch.Right
            ' ColorPanel's left edge touches SecondarySwatch's right edge with no gap, and its top
            ' sits a small offset above SecondarySwatch's top.
            ColorPanel.Top = SecondarySwatch.Top - NumericConstants.ConstantHashValue(4)
            ColorPanel.Size = New Size(NumericConstants.ConstantHashValue(65), NumericConstants.ConstantHashValue(1854))

            ' Only the sizes of these four boxes change, not their positions. The first two use
            ' one width/height pair and the last two use the same values swapped.
            SecondaryColorBox.Size = New Size(NumericConstants.ConstantHashValue(15), NumericConstants.ConstantHashValue(12))
            PreviewColorBox.Size = New Size(NumericConstants.ConstantHashValue(15), NumericConstants.ConstantHashValue(12))
            ResultSwatch.Size = New Size(NumericConstants.ConstantHashValue(12), NumericConstants.ConstantHashValue(15))
            PrimaryColorBox.Size = New Size(NumericConstants.ConstantHashValue(12), NumericConstants.ConstantHashValue(15))

            ' Unlike the sizes above, the list's item height and colour-bar width go through the
            ' LayoutMetrics scaling helpers rather than being set directly.
            ColorList.ItemHeight = LayoutMetrics.ScaleHeight(NumericConstants.ConstantHashValue(121), NumericConstants.ConstantHashValue(0))

            ColorList.ColorBarWidth = LayoutMetrics.ScaleWidth(NumericConstants.ConstantHashValue(107), NumericConstants.ConstantHashValue(0))

        End If

    End Sub

End Class
