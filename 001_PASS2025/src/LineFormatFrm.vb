' Declares the field side of a partial Windows Forms dialog. The fields are designer-created
' panels, labels, split buttons, tab pages and a rich text box, plus Friend-level state that other
' code in the assembly can set and read: a modified flag, two line-group structures, line-end and
' symbol-group values, a language string, an item index and a loaded flag. Its one method,
' GhostReset, makes the second line-group structure the current one by assigning its Clone result
' to the first. Code that fills _lineGroups2 therefore has to run before GhostReset is called.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LineFormatFrm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents so handler methods can attach to their events through
    ''' Handles clauses. If one of these fields is reassigned, those handlers follow the new
    ''' control.
    ''' </summary>
    Friend WithEvents _panelFormBack As GALVITRO2.PanelFormBack
    Friend WithEvents _blueBorderPanel01 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _buttonPanel As Panel
    Friend WithEvents _buttonA As Button
    Friend WithEvents _buttonB As Button
    Friend WithEvents _splitButton01 As GALVITRO2.SplitButton
    Friend WithEvents _label01 As Label
    Friend WithEvents _splitButton02 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton03 As GALVITRO2.SplitButton
    Friend WithEvents _label02 As Label
    Friend WithEvents _splitButton04 As GALVITRO2.SplitButton
    Friend WithEvents _label03 As Label
    Friend WithEvents _splitButton05 As GALVITRO2.SplitButton
    Friend WithEvents _label04 As Label
    Friend WithEvents _label05 As Label
    Friend WithEvents _label06 As Label
    Friend WithEvents _splitButton07 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton10 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton12 As GALVITRO2.SplitButton
    Friend WithEvents _label08 As Label
    Friend WithEvents _splitButton14 As GALVITRO2.SplitButton
    Friend WithEvents _label09 As Label
    Friend WithEvents _splitButton15 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton16 As GALVITRO2.SplitButton
    Friend WithEvents _label11 As Label
    Friend WithEvents _label13 As Label
    Friend WithEvents _splitButton17 As GALVITRO2.SplitButton
    Friend WithEvents _label18 As Label
    Friend WithEvents _splitButton26 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton28 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton30 As GALVITRO2.SplitButton
    Friend WithEvents _label19 As Label
    Friend WithEvents _splitButton32 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton33 As GALVITRO2.SplitButton
    Friend WithEvents _label20 As Label
    Friend WithEvents _label21 As Label
    Friend WithEvents _label22 As Label
    Friend WithEvents _label23 As Label
    Friend WithEvents _label24 As Label
    Friend WithEvents _label25 As Label
    Friend WithEvents _label27 As Label
    Friend WithEvents _splitButton34 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton35 As GALVITRO2.SplitButton
    Friend WithEvents _splitButton36 As GALVITRO2.SplitButton
    Friend WithEvents _label29 As Label
    Friend WithEvents _label31 As Label
    Friend WithEvents _label37 As Label
    Friend WithEvents _formSplitButton84 As GALVITRO2.SplitButton
    Friend WithEvents _headingUnderline01 As GALVITRO2.HeadingUnderline
    Friend WithEvents _tabPage01 As TabPage
    Friend WithEvents _tabPage02 As TabPage
    Friend WithEvents _tabPage03 As TabPage
    Friend WithEvents _tabPage04 As TabPage
    Friend WithEvents _tabPage05 As TabPage
    Friend WithEvents _headingUnderline02 As GALVITRO2.HeadingUnderline
    Friend WithEvents _dropDownButton1 As GALVITRO2.DropDownButton
    Friend WithEvents _labelNC1 As GALVITRO2.LabelNC
    Friend WithEvents _labelNC2 As GALVITRO2.LabelNC
    Friend WithEvents _splitContainer1 As SplitContainer
    Friend WithEvents _blueBorderPanel02 As GALVITRO2.PanelBlueBorder
    Friend WithEvents _panel11 As GALVITRO2.PanelNC
    Friend WithEvents _notesBox As RichTextBox

    ''' <summary>
    ''' These fields are Friend rather than Private, so code elsewhere in the assembly can read or
    ''' set them directly without going through properties.
    ''' </summary>
    Friend _modified As Boolean
    Friend _lineGroups As ChartModel.LineGroupsStructure
    Friend _lineAddEnds As ChartModel.LineAddEndsType
    ''' <summary>
    ''' This field is paired with _lineGroups. GhostReset copies from this field into _lineGroups,
    ''' and nothing shown here copies in the other direction.
    ''' </summary>
    Friend _lineGroups2 As ChartModel.LineGroupsStructure
    Friend _symbolGroups As ChartModel.SymbolGroupsStructure
    Friend Form1_Language As String
    Friend _itemIndex As Integer
    Friend IsLoaded As Boolean
    ''' <summary>
    ''' The fields from here down are Private, so only code inside this partial class can change
    ''' them.
    ''' </summary>
    Private _currentIndex As Integer
    Private PreviousTabIndex As Boolean
    Private _tempValue1 As Integer
    Private _tempValue2 As Integer
    Private _tempValue3 As Integer
    Private _splitButtons() As GALVITRO2.SplitButton

    ''' <summary>
    ''' The line dialog has stored its result in _lineGroups2: it becomes the current line groups.
    ''' This piece has no preview of its own to redraw.
    ''' </summary>
    Public Sub GhostReset()
        ' _lineGroups2 must already hold a value when this runs, because Clone is called on it
        ' directly. _lineGroups gets the value Clone returns, and _lineGroups2 itself is not
        ' reassigned.
        _lineGroups = _lineGroups2.Clone
    End Sub
End Class
