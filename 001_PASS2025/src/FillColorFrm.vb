' Declares the colour-and-fill dialog's controls and its per-form state, and disposes the dialog's
' components when the form is closed. Each control is a Friend WithEvents field, so any handler on
' these fields declared with Handles is attached as soon as the field is assigned. The state
' fields that follow are plain values and arrays that keep whatever was last written to them for
' the life of the form. Dispose is the only method here: it releases the component container first
' and then the base form.
Option Explicit On
Imports System.ComponentModel
Imports GALVITRO
Imports PASS_2025.ChartModel

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FillColorFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' When disposing is True, the form is being disposed explicitly, so the managed container is
    ''' released. When it is False, the call comes from finalization, where other managed objects
    ''' must not be touched, so only the base cleanup runs.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that the base class still cleans up if disposing the container
        ' throws.
        Try
            If disposing Then
                ' The components container can be Nothing when no container was created, and this
                ' check keeps Dispose from throwing a NullReferenceException.
                If Not components Is Nothing Then
                    components.Dispose()
                End If
            End If
        Finally
            ' The base Form.Dispose releases the window handle and the child controls. It must run
            ' on both the True and the False path, which is why it sits in Finally rather than
            ' inside the If.
            MyBase.Dispose(disposing)
        End Try
    End Sub
    ''' <summary>
    ''' Because these fields are Friend, other code in the same assembly can reach them. Assigning a
    ''' new control to a WithEvents field detaches the Handles bindings from the old control and
    ''' attaches them to the new one.
    ''' </summary>
    Friend WithEvents _colorPicture As GALVITRO2.PictureBoxNC
    ''' <summary>
    ''' The hue, green and preset menu items are separate numbered fields rather than an array. Any
    ''' code that treats them as a group has to name each one, and it stays correct only if it is
    ''' kept in step with these declarations.
    ''' </summary>
    Friend WithEvents HueMenuItem0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _okButton As GALVITRO2.ButtonNC
    Friend WithEvents LeftCaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents _helpButton As GALVITRO2.ButtonNC
    Friend WithEvents _huePicture As GALVITRO2.PictureBoxNC
    Friend WithEvents _patternComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents _toolTip As System.Windows.Forms.ToolTip
    Friend WithEvents DescriptionLabel As GALVITRO2.LabelNC
    Friend WithEvents ColorModelLabel As GALVITRO2.LabelNC
    Friend WithEvents _gradientComboBox As GALVITRO2.ComboBoxNC
    Friend WithEvents _blueSpinBox As GALVITRO2.SpinBoxNC
    Friend WithEvents BorderColorCaptionLabel As GALVITRO2.LabelNC
    Friend WithEvents _gradientPicture As GALVITRO2.PictureBoxNC
    Friend WithEvents GradientPanel As GALVITRO2.PanelNC
    Friend WithEvents _saturationLabel As GALVITRO2.LabelNC
    Friend WithEvents _brightnessLabel As GALVITRO2.LabelNC
    Friend WithEvents _fillSplitButton As GALVITRO2.SplitButton
    Friend WithEvents _spaceDropDown As GALVITRO2.DropDownButton
    Friend WithEvents _addPresetButton As GALVITRO2.ButtonNC
    Friend WithEvents _removePresetButton As GALVITRO2.ButtonNC
    Friend WithEvents _alphaLabel As GALVITRO2.LabelNC
    Friend WithEvents _previewLabel As GALVITRO2.LabelNC
    Friend WithEvents _blueBorderPanel As GALVITRO2.PanelBlueBorder
    Friend WithEvents _formBackPanel As GALVITRO2.PanelFormBack
    Friend WithEvents ColorModelPanel As GALVITRO2.PanelNC
    Friend WithEvents BorderColorPanel As GALVITRO2.PanelNC
    Friend WithEvents _strokeSplitButton As GALVITRO2.SplitButton
    Friend WithEvents _presetLabel As GALVITRO2.LabelNC
    Friend WithEvents _optionsPanel As GALVITRO2.PanelNC
    Friend WithEvents _spinPanel As GALVITRO2.PanelNC
    Friend WithEvents HueMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HueContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GreenMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GreenMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GreenMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetMenuItem0 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PresetMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _strokeItemOpacity As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _strokeItemShadow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _strokeItemGlow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents _spaceItemRgb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemHsl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemHsv As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemCmyk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemLab As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemHex As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemConvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemNormalize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemInvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemGray As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemSepia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemAlpha As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemReset As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _spaceItemDefault As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColorMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _footerPanel As GALVITRO2.PanelNC
    Friend WithEvents _summaryPanel As GALVITRO2.PanelNC
    Friend WithEvents _summaryLabel As GALVITRO2.LabelNC
    Friend WithEvents InnerPanel As GALVITRO2.PanelNC
    Friend WithEvents LeftHeading As GALVITRO2.HeadingUnderline
    Friend WithEvents _headingLabel As GALVITRO2.LabelNC
    Friend WithEvents HeadingPanel As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents _headerPanel As GALVITRO2.PanelNC
    ''' <summary>
    ''' The PowerPacks OvalShape and LineShape items are not Windows Forms controls. They are drawn
    ''' by the ShapeContainer that hosts them, so they appear only when they have been added to that
    ''' container's shape collection.
    ''' </summary>
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents OvalShape1 As Microsoft.VisualBasic.PowerPacks.OvalShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape

    ''' <summary>
    ''' The Friend fields _isUpdating, _currentFill, _selectedSpace and _fillMode can be read and
    ''' changed by any type in the assembly. They should therefore be treated as shared state rather
    ''' than values owned only by this form.
    ''' </summary>
    Friend _isUpdating As Boolean
    ''' <summary>
    ''' Both arrays are Nothing until something assigns them. Indexing or looping over them before
    ''' that raises a NullReferenceException, and an index outside the assigned length raises
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private _colorButtons As ButtonNC()
    Private _presetValues As Integer()
    Private _selectedPreset As Integer
    Friend _currentFill As FillStructure
    Friend _selectedSpace As Integer
    ''' <summary>
    ''' This is a Public field rather than a property, so callers outside the assembly can set it to
    ''' any Integer, including zero or a negative value, with no validation on assignment.
    ''' </summary>
    Public ColorCount As Integer
    ''' <summary>
    ''' A Dim at class level is Private. Each of these Integer fields starts at 0 until assigned, so
    ''' black, zero alpha and hue 0 are the effective values before anything runs.
    ''' </summary>
    Dim _redValue As Integer
    Dim _greenValue As Integer
    Dim _blueValue As Integer
    Dim _hueValue As Integer
    Dim _saturationValue As Integer
    Dim _brightnessValue As Integer
    Dim _alphaValue As Integer
    ''' <summary>
    ''' Every Boolean flag declared here starts at False, so the form begins in a not-dragging,
    ''' not-hovering, not-pressed, not-suppressed and not-loaded state.
    ''' </summary>
    Dim _isDragging As Boolean
    Dim _isHovering As Boolean
    Dim _lastX As Integer
    Dim _lastY As Integer
    ''' <summary>
    ''' These Single fields start at 0.0.
    ''' </summary>
    Dim _scaleX As Single
    Dim _scaleY As Single
    Dim _isPressed As Boolean
    Dim _pressedIndex As Integer
    Dim _offsetX As Single
    Dim _offsetY As Single
    ''' <summary>
    ''' _clickCount is an Integer, so incrementing it past Integer.MaxValue raises an
    ''' OverflowException while integer overflow checking is on, which is the Visual Basic default.
    ''' </summary>
    Dim _clickCount As Integer
    Dim _dragStartX As Integer
    Dim _dragStartY As Integer
    Dim _suppressEvents As Boolean
    Dim _isLoaded As Boolean
    Friend _fillMode As Integer
    ''' <summary>
    ''' _lastSpace and _selectedSpace both start at 0, so any comparison between them reports no
    ''' change until one of them is assigned.
    ''' </summary>
    Dim _lastSpace As Integer

End Class
