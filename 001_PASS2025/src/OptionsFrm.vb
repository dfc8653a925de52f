' A form that holds its option controls as WithEvents fields, plus small helpers that hook those
' controls up. AttachClickHandler sends a button's Click to the shared OptionButton_Click.
' BindComboSelection fills a combo box, hooks its SelectedIndexChanged to
' OtherNumberSystem_Changed, selects a starting index and copies that index into a caller's
' variable. Both helpers skip handler attachment while IsVSDesignerLoaded is True, so the flag
' must be set before they run for it to matter. FormatScaleLabel builds text for a power of a
' constant table value.
Partial Public Class OptionsFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declaring these WithEvents lets any Handles clause in this class bind to their events,
    ''' separately from the AddHandler wiring done by the helpers below.
    ''' </summary>
    Friend WithEvents CheckBox012 As GALVITRO2.CheckBoxNC
    Friend WithEvents Label02 As GALVITRO2.LabelNC
    Friend WithEvents SpinBox032 As GALVITRO2.SpinBoxNC
    Friend WithEvents CheckBox042 As GALVITRO2.CheckBoxNC
    Friend WithEvents LayoutPanel052 As TableLayoutPanel
    Friend WithEvents Button06 As GALVITRO2.ButtonNC
    Friend WithEvents Label072 As GALVITRO2.LabelNC
    Friend WithEvents Label08 As GALVITRO2.LabelNC
    Friend WithEvents Label09 As GALVITRO2.LabelNC
    Friend WithEvents Label10 As GALVITRO2.LabelNC
    Friend WithEvents Label112 As GALVITRO2.LabelNC
    Friend WithEvents Label122 As GALVITRO2.LabelNC
    Friend WithEvents Button13 As GALVITRO2.ButtonNC
    Friend WithEvents Button142 As GALVITRO2.ButtonNC
    Friend WithEvents Button15 As GALVITRO2.ButtonNC
    Friend WithEvents Button16 As GALVITRO2.ButtonNC
    Friend WithEvents Button172 As GALVITRO2.ButtonNC
    Friend WithEvents Label182 As GALVITRO2.LabelNC
    Friend WithEvents Label19 As GALVITRO2.LabelNC
    Friend WithEvents CheckBox20 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox212 As GALVITRO2.CheckBoxNC
    Friend WithEvents Label222 As GALVITRO2.LabelNC
    Friend WithEvents Button232 As GALVITRO2.ButtonNC
    Friend WithEvents Button242 As GALVITRO2.ButtonNC
    Friend WithEvents Label252 As GALVITRO2.LabelNC
    Friend WithEvents TabPage26 As TabPage
    Friend WithEvents HeadingPanel272 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents CheckBox28 As GALVITRO2.CheckBoxNC
    Friend WithEvents SplitButton292 As GALVITRO2.SplitButton
    Friend WithEvents Label302 As GALVITRO2.LabelNC
    Friend WithEvents HeadingPanel31 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents SplitButton32 As GALVITRO2.SplitButton
    Friend WithEvents Label332 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton342 As GALVITRO2.SplitButton
    Friend WithEvents Label352 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton36 As GALVITRO2.SplitButton
    Friend WithEvents Label372 As GALVITRO2.LabelNC
    Friend WithEvents TabPage382 As TabPage
    Friend WithEvents HeadingPanel392 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ComboBox402 As GALVITRO2.ComboBoxNC
    Friend WithEvents Label412 As GALVITRO2.LabelNC
    Friend WithEvents CheckBox42 As GALVITRO2.CheckBoxNC
    Friend WithEvents Button432 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingPanel442 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label45 As GALVITRO2.LabelNC
    Friend WithEvents ComboBox46 As GALVITRO2.ComboBoxNC
    Friend WithEvents Label47 As GALVITRO2.LabelNC
    Friend WithEvents ComboBox482 As GALVITRO2.ComboBoxNC
    Friend WithEvents Label492 As GALVITRO2.LabelNC
    Friend WithEvents SpinBox502 As GALVITRO2.SpinBoxNC
    Friend WithEvents SplitButton512 As GALVITRO2.SplitButton
    Friend WithEvents Label52 As GALVITRO2.LabelNC
    Friend WithEvents ComboBox532 As GALVITRO2.ComboBoxNC
    Friend WithEvents Label54 As GALVITRO2.LabelNC
    Friend WithEvents SpinBox55 As GALVITRO2.SpinBoxNC
    Friend WithEvents Label56 As GALVITRO2.LabelNC
    Friend WithEvents HeadingPanel57 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents ComboBox58 As GALVITRO2.ComboBoxNC
    Friend WithEvents HeadingPanel59 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label60 As GALVITRO2.LabelNC
    Friend WithEvents SplitButton61 As GALVITRO2.SplitButton
    Friend WithEvents CheckBox62 As GALVITRO2.CheckBoxNC
    Friend WithEvents CheckBox63 As GALVITRO2.CheckBoxNC
    Friend WithEvents TabPage64 As TabPage
    Friend WithEvents HeadingPanel65 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Button66 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingPanel67 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Button68 As GALVITRO2.ButtonNC
    Friend WithEvents HeadingPanel69 As GALVITRO2.PanelHeadingUnderlineTop
    Friend WithEvents Label70 As GALVITRO2.LabelNC
    Friend WithEvents ComboBox71 As GALVITRO2.ComboBoxNC
    Friend WithEvents Label72 As GALVITRO2.LabelNC
    Friend WithEvents Label73 As GALVITRO2.LabelNC
    Friend WithEvents ComboBox74 As GALVITRO2.ComboBoxNC
    Friend WithEvents Button75 As GALVITRO2.ButtonNC
    Friend WithEvents Button76 As GALVITRO2.ButtonNC

    ''' <summary>
    ''' Defaults to False, so unless something sets it first, both helpers attach their handlers.
    ''' </summary>
    Private IsVSDesignerLoaded As Boolean

    ''' <summary>
    ''' Each call adds one more handler, so calling this twice for the same button makes a single
    ''' click run OptionButton_Click twice.
    ''' </summary>
    Private Sub AttachClickHandler(ByRef TargetButton As System.Windows.Forms.Button)
        If Not IsVSDesignerLoaded Then AddHandler TargetButton.Click, AddressOf OptionButton_Click
    End Sub

    ''' <summary>
    ''' Raises the constant at key 20 to the power x and formats it with a pattern whose second
    ''' fragment is repeated Math.Abs(x) times. So x = 3 and x = -3 both append three copies, while
    ''' x = 0 appends none and formats the value 1.
    ''' </summary>
    Private Function FormatScaleLabel(ByVal x As Integer) As String
        Return Format(ConstantTable2.ConstantKeyValue(20) ^ x, StringTable.GetString(3241720) & StrDup(Math.Abs(x), StringTable.GetString(3241854)))
    End Function

    ''' <summary>
    ''' The handler is attached before the index is assigned, so the SelectedIndex assignment can
    ''' already fire OtherNumberSystem_Changed during binding.
    ''' </summary>
    Private Sub BindComboSelection(ByRef ComboBox As GALVITRO2.ComboBoxNC, ByVal DefaultValue As String, ByVal DefaultIndex As Integer, ByRef Target As Integer)
        If Not IsVSDesignerLoaded Then AddHandler ComboBox.SelectedIndexChanged, AddressOf OtherNumberSystem_Changed
        ' Items must be in place before the next line, because assigning an index at or past the
        ' item count throws ArgumentOutOfRangeException; an index of -1 clears the selection
        ' instead.
        WindowHelpers.PopulateComboBox(ComboBox, DefaultValue)
        ' If this changes the selection, the handler runs here, while Target still holds its old
        ' value.
        ComboBox.SelectedIndex = DefaultIndex
        ' Target is ByRef, so the caller's variable receives DefaultIndex; this method does not
        ' keep it in step with later selection changes.
        Target = DefaultIndex
    End Sub

End Class
