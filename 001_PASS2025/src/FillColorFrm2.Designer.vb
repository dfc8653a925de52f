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

    Friend WithEvents _previewPicture As GALVITRO2.PictureBoxNC
    Friend WithEvents _colorPanel As GALVITRO2.PanelNC
    Friend WithEvents _contextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _palettePasteItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _redSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents _redLabel As GALVITRO2.LabelNC
    Friend WithEvents _addCustomButton As GALVITRO2.ButtonNC
    Friend WithEvents _defineButton As GALVITRO2.ButtonNC
    Friend WithEvents _basicColorPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents _colorCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents _greenSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents _styleCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents _hintTips As System.Windows.Forms.ToolTip
    Friend WithEvents _saturationLabel As GALVITRO2.LabelNC
    Friend WithEvents _basicRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents _customRadioButton As GALVITRO2.RadioButtonNC
    Friend WithEvents _modeCombo As GALVITRO2.ComboBoxNC
    Friend WithEvents _hatchRadio As GALVITRO2.RadioButtonNC
    Friend WithEvents _alphaSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents _blueSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents _blueLabel As GALVITRO2.LabelNC
    Friend WithEvents _gradientPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents _gradientPanel As GALVITRO2.PanelNC
    Friend WithEvents _greenLabel As GALVITRO2.LabelNC
    Friend WithEvents _alphaLabel As GALVITRO2.LabelNC
    Friend WithEvents _colorSplit As GALVITRO2.SplitButton
    Friend WithEvents _fillDropDown As GALVITRO2.DropDownButton
    Friend WithEvents _clearButton As GALVITRO2.ButtonNC
    Friend WithEvents _applyButton As GALVITRO2.ButtonNC
    Friend WithEvents _gradientDropDownButton As GALVITRO2.DropDownButton
    Friend WithEvents _gradientLabel As GALVITRO2.LabelNC
    Friend WithEvents _swatchPictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents _samplePictureBox As GALVITRO2.PictureBoxNC
    Friend WithEvents _blueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents _formBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents _leftPanel As GALVITRO2.PanelNC
    Friend WithEvents _rightPanel As GALVITRO2.PanelNC
    Friend WithEvents _borderSplitButton As GALVITRO2.SplitButton
    Friend WithEvents _borderLabel As GALVITRO2.LabelNC
    Friend WithEvents _topPanel As GALVITRO2.PanelNC
    Friend WithEvents _bottomPanel As GALVITRO2.PanelNC
    Friend WithEvents _colorMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _gradientContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _colorMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _textureContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _colorMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem28 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _borderContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _colorMenuItem29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem32 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem34 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem35 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem36 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem37 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem38 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem39 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem40 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem41 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _patternContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _colorMenuItem42 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem43 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem44 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem45 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem46 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem47 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem48 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem49 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem51 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem52 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem53 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem54 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem55 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem56 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _colorMenuItem57 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _menuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _rulePanel As GALVITRO2.PanelNC
    Friend WithEvents _ruleLabel As GALVITRO2.LabelNC
    Friend WithEvents _footerPanel As GALVITRO2.PanelNC
    Friend WithEvents _headingUnderline As GALVITRO2.HeadingUnderline
    Friend WithEvents _headingLabel As GALVITRO2.LabelNC
    Friend WithEvents _headingUnderlineTopPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _contentPanel As GALVITRO2.PanelNC
    Friend WithEvents _hintLabel As GALVITRO2.LabelNC
    Friend WithEvents _helpButton As GALVITRO2.ButtonNC
    Friend WithEvents _moreButton As GALVITRO2.ButtonNC
    Friend WithEvents _backButton As GALVITRO2.ButtonNC
    Friend WithEvents _nextButton As GALVITRO2.ButtonNC
    Friend WithEvents _shapeContainer As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents _ovalShape As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents _topLineShape As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents _bottomLineShape As Microsoft.VisualBasic.PowerPacks.LineShape

    Friend _isUpdating As Boolean
    Private _colorButtons As GALVITRO2.ButtonNC()
    Private _customColors As Integer()
    Private _selectedColorIndex As Integer
    Friend _fillSettings As ChartRenderer.FillStructure2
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
