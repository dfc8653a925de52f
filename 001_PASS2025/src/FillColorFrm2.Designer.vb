<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FillColorFrm2
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If _components IsNot Nothing Then
                    _components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents SideSwatch2Picture As GALVITRO2.PictureBoxNC
    Friend WithEvents OptionsPanel As GALVITRO2.PanelNC
    Friend WithEvents HeightContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _redSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents SideTitleLabel As GALVITRO2.LabelNC
    Friend WithEvents InnerHiddenButton As GALVITRO2.ButtonNC
    Friend WithEvents FooterHiddenButton As GALVITRO2.ButtonNC
    Friend WithEvents SideSwatch1Picture As GALVITRO2.PictureBoxNC
    Friend WithEvents _colorCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents _greenSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents _styleCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents _hintTips As System.Windows.Forms.ToolTip
    Friend WithEvents SideInfoLabel As GALVITRO2.LabelNC
    Friend WithEvents _basicRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents _customRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents _modeCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents _hatchRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents _alphaSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents _blueSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents OptionsLabel As GALVITRO2.LabelNC
    Friend WithEvents _gradientPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents GradientPanel As GALVITRO2.PanelNC
    Friend WithEvents ColorsHintLabel As GALVITRO2.LabelNC
    Friend WithEvents Label2 As GALVITRO2.LabelNC
    Friend WithEvents GradientSplitButton As GALVITRO2.SplitButton
    Friend WithEvents TopDropDownButton As GALVITRO2.DropDownButton
    Friend WithEvents SystemButton As GALVITRO2.ButtonNC
    Friend WithEvents ImageButton1 As GALVITRO2.ButtonNC
    Friend WithEvents _gradientDropDownButton As GALVITRO2.DropDownButton
    Friend WithEvents GradientLabel As GALVITRO2.LabelNC
    Friend WithEvents _swatchPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents _samplePictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents BorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents FormBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ColorsPanel As GALVITRO2.PanelNC
    Friend WithEvents FillTypePanel As GALVITRO2.PanelNC
    Friend WithEvents _borderSplitButton As GALVITRO2.SplitButton
    Friend WithEvents FillTypeLabel As GALVITRO2.LabelNC
    Friend WithEvents TopPanel As GALVITRO2.PanelNC
    Friend WithEvents SidePanel As GALVITRO2.PanelNC
    Friend WithEvents FourthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FifthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SixthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents HeightMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HeightMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents WidthMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents WidthMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WidthMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _patternContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents OpacityMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpacityMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AngleMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem57 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _rulePanel As GALVITRO2.PanelNC
    Friend WithEvents TopLabel As GALVITRO2.LabelNC
    Friend WithEvents FooterPanel As GALVITRO2.PanelNC
    Friend WithEvents OptionsHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents _headingLabel As GALVITRO2.LabelNC
    Friend WithEvents MainHeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ContentPanel As GALVITRO2.PanelNC
    Friend WithEvents _hintLabel As GALVITRO2.LabelNC
    Friend WithEvents ImageButton2 As GALVITRO2.ButtonNC
    Friend WithEvents ImageButton3 As GALVITRO2.ButtonNC
    Friend WithEvents ImageButton4 As GALVITRO2.ButtonNC
    Friend WithEvents _nextButton As GALVITRO2.ButtonNC
    Friend WithEvents ShapeContainer As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents StopShape As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents TrackLine As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents TrackBackLine As Microsoft.VisualBasic.PowerPacks.LineShape

    Friend _isUpdating As Boolean
    Private _colorButtons As GALVITRO2.ButtonNC()
    Private _customColors As Integer()
    Private _selectedColorIndex As Integer
    Friend _fillSettings As ChartModel.FillStructure
    Friend _activeIndex As Integer
    Public Index As Integer
    Private _pageIndex As Integer
    Private _columnCount As Integer
    Private _rowCount As Integer
    Private _cellWidth As Integer
    Private _cellHeight As Integer
    Private _originX As Integer
    Private _originY As Integer
    Private _isDragging As Boolean
    Private _isLoaded As Boolean
    Private _hueValue As Integer
    Private _saturationValue As Integer
    Private _lightnessFactor As Single
    Private _alphaFactor As Single
    Private _isRenderPending As Boolean
    Private _lastClickedIndex As Integer
    Private _startX As Single
    Private _startY As Single
    Private _spacing As Integer
    Private _padding As Integer
    Private _margin As Integer
    Private _isPressed As Boolean
    Private _isInitialized As Boolean
    Friend _mode As Integer
    Private _offset As Integer
End Class
