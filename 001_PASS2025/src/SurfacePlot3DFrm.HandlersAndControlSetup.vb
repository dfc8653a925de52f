' Initializes and wires up the controls of a surface-plot options form. Each Set/Apply helper
' loads one stored value into one control and attaches that control's change handlers only while
' _initializing is not True. LocalizeTexts fills a name table and writes texts onto the plot
' buttons and option labels. SetupPanelsAndMouse moves the option controls into a bordered panel
' and hooks the plot buttons. Plot subtype 1 or 2 selects which texts, help message and starting
' button are used. The context-menu handlers copy a menu item's number into the spin box that
' opened the menu.
Imports GALVITRO
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class SurfacePlot3DFrm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FirstLabel As LabelNC
    Friend WithEvents SecondLabel As LabelNC
    Friend WithEvents ThirdLabel As LabelNC
    Friend WithEvents FourthLabel As LabelNC
    Friend WithEvents OptionsPanel4 As PanelNC
    Friend WithEvents TitleUnderline2 As HeadingUnderline
    Friend WithEvents SettingsPanel2 As PanelNC
    Friend WithEvents SettingsUnderline As HeadingUnderline
    Friend WithEvents FirstRadioButton As RadioButtonNC
    Friend WithEvents FifthLabel As LabelNC
    Friend WithEvents SecondRadioButton As RadioButtonNC
    Private WithEvents FrameRectangle As RectangleShape
    Private WithEvents ShapeHolder As ShapeContainer

    Private Sub InitializeTexts()
        _defaultText = StringTable.GetString(3471088)
        _helpText = StringTable.GetString(3471050)
        _fileNameText = StringTable.GetString(3471077)
    End Sub

    ''' <summary>
    ''' Calls wxv only when the title is hidden. In both cases it then recalculates which panel of
    ''' SurfaceSplitter stays fixed.
    ''' </summary>
    Private Sub HandleSplitResize(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If _isTitleVisible = True Then
        Else
            wxv(_gridIndex1, MainSplitContainer)
        End If
        UpdateFixedPanel(SurfaceSplitter)
    End Sub

    Private Sub HandleFocusButton(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OrangeButton15.Focus()
    End Sub

    ''' <summary>
    ''' Only subtypes 1 and 2 send a help message. Any other subtype does nothing when clicked.
    ''' </summary>
    Private Sub ShowPlotHelp(sender As System.Object, e As System.EventArgs) Handles baao.Click, baaw.Click
        Select Case ScatterPlot.PlotSubType
            Case 1
                Call WindowMessenger.SendText(StringTable.GetString(3462046), 0)
            Case 2
                Call WindowMessenger.SendText(StringTable.GetString(3462039), 0)
        End Select
    End Sub

    Private Sub HandleSplitButtonClick(sender As Object, e As EventArgs)
        Call ButtonImages.SetupSplitButtonLayout(CType(sender, SplitButton))
    End Sub
    Private Sub HandleSplitButtonAltClick(sender As Object, e As EventArgs)
        Call ButtonImages.SetupSplitButtonStates(CType(sender, SplitButton))
    End Sub
    Private Sub HandleSplitButtonSymbolClick(sender As Object, e As EventArgs)
        Call ChartStyler.InitSplitButton(CType(sender, SplitButton))
    End Sub
#Region "ContextMenuStrip"
#Region "DataSets"
    ''' <summary>
    ''' The menu must be a ContextMenuStrip opened from a NumericUpDown. The clicked item's Text
    ''' must parse as an integer within the spin box's Minimum and Maximum, or the conversion or the
    ''' Value setter throws. For example, clicking an item captioned "5" sets the spin box to 5.
    ''' </summary>
    Private Sub ApplyMenuValueToSpin(sender As Object, e As EventArgs) Handles aztl.Click, aztm.Click, aztn.Click, azto.Click, aztp.Click, aztq.Click, aztr.Click, azts.Click, aztt.Click, aztu.Click, aztv.Click
        CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, NumericUpDown).Value = CInt(CType(sender, ToolStripMenuItem).Text)
    End Sub
    ''' <summary>
    ''' Uses the same logic for a second group of menu items.
    ''' </summary>
    Private Sub ApplyMenuValueToSpinB(sender As Object, e As EventArgs) Handles aztx.Click, azty.Click, aztz.Click, azua.Click, azub.Click, azuc.Click, azud.Click, azue.Click, azuf.Click, azug.Click, azuh.Click
        CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, NumericUpDown).Value = CInt(CType(sender, ToolStripMenuItem).Text)
    End Sub
#End Region
#End Region

#Region "ControlSetUp"
    ''' <summary>
    ''' Attaching the handler before assigning Value means a change made outside initialization
    ''' raises ValueChanged straight into it. Each such call adds another handler. A value outside
    ''' the range is skipped without error: with Minimum 0 and Maximum 10, a value of 12 leaves the
    ''' box unchanged.
    ''' </summary>
    Private Sub SetSpinDoubleValue(ByRef spin As SpinBoxNC, ByVal value As Double)
        If _initializing = True Then
        Else
            AddHandler CType(spin, NumericUpDown).ValueChanged, AddressOf wvw
        End If
        If value <= CDbl(CType(spin, NumericUpDown).Maximum) And value >= CDbl(CType(spin, NumericUpDown).Minimum) Then
            CType(spin, NumericUpDown).Value = CDec(value)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Double version, this does no range check. An out-of-range integer reaches the
    ''' NumericUpDown.Value setter, which throws.
    ''' </summary>
    Private Sub SetSpinIntValue(ByRef spin As SpinBoxNC, ByVal value As Integer)
        If _initializing = True Then
        Else
            AddHandler CType(spin, NumericUpDown).ValueChanged, AddressOf wvw
        End If
        CType(spin, NumericUpDown).Value = value
    End Sub
    ''' <summary>
    ''' Attaches a handler only and sets no value, so during initialization it does nothing.
    ''' </summary>
    Private Sub WireButtonClick(ByRef button As System.Windows.Forms.Button)
        If _initializing = True Then
        Else
            AddHandler button.Click, AddressOf wvs
        End If
    End Sub
    ''' <summary>
    ''' The three button events get handlers only outside initialization. The fill image is redrawn
    ''' on every call.
    ''' </summary>
    Private Sub ApplyFillFormat(ByRef button As SplitButton, ByRef fill As ChartModel.FillStructure)
        If _initializing = True Then
        Else
            AddHandler button.ButtonClicked, AddressOf wwj
            AddHandler button.CustomButtonClicked, AddressOf wwk
            AddHandler button.GetWindowReady, AddressOf HandleSplitButtonClick
        End If
        ButtonImages.SetFillButton(1, 0, button, fill)
    End Sub
    ''' <summary>
    ''' Follows the same pattern as ApplyFillFormat, using the gradient handlers and ChartStyler.wza
    ''' to draw the button.
    ''' </summary>
    Private Sub ApplyGradientFormat(ByRef button As SplitButton, ByRef gradient As ChartModel.GradientStructure)
        If _initializing = True Then
        Else
            AddHandler button.ButtonClicked, AddressOf wwm
            AddHandler button.CustomButtonClicked, AddressOf wwo
            AddHandler button.GetWindowReady, AddressOf HandleSplitButtonAltClick
        End If
        ChartStyler.wza(1, 0, button, gradient)
    End Sub
    ''' <summary>
    ''' The list is filled before Text is assigned, so the text can match an item that has just been
    ''' added. Outside initialization, both leaving the box and changing the selection run wvt.
    ''' </summary>
    Private Sub SetComboItem(ByRef combo As ComboBoxNC, items As String, text As String)
        If _initializing = True Then
        Else
            AddHandler CType(combo, ComboBox).Leave, AddressOf wvt
            AddHandler CType(combo, ComboBox).SelectedValueChanged, AddressOf wvt
        End If
        WindowHelpers.PopulateComboBox(combo, items)
        CType(combo, ComboBox).Text = text
    End Sub
    ''' <summary>
    ''' parts(0) is seeded before parsing and the pieces are read from indices 1 and 2. A missing
    ''' piece becomes "": a count of 1 puts the first piece in firstCombo and leaves secondCombo
    ''' empty.
    ''' </summary>
    Private Sub SetComboPairItems(ByRef firstCombo As ComboBoxNC, ByRef secondCombo As ComboBoxNC, items As String, value As String)
        Dim parts(0), firstText, secondText As String
        parts(0) = StringTable.GetString(3489520)
        Dim count As Integer = DelimitedTextParser.parse(value, StringTable.GetString(3489522), parts)
        If count >= 1 Then firstText = parts(1) Else firstText = ""
        If count >= 2 Then secondText = parts(2) Else secondText = ""

        Call SetComboItem(firstCombo, items, firstText)
        Call SetComboItem(secondCombo, items, secondText)
    End Sub

    ''' <summary>
    ''' SelectedIndex is set after the list is filled, so index must be -1 or a valid item position,
    ''' or the setter throws.
    ''' </summary>
    Private Sub SetComboSelectedIndex(ByRef combo As ComboBoxNC, items As String, index As Integer)
        If _initializing = True Then
        Else
            AddHandler CType(combo, ComboBox).SelectedIndexChanged, AddressOf wvz
        End If
        WindowHelpers.PopulateComboBox(combo, items)
        CType(combo, ComboBox).SelectedIndex = index
    End Sub
    Private Sub ApplySymbolFormat(ByRef button As SplitButton, ByRef symbol As ChartModel.SymbolStructure)
        If _initializing = True Then
        Else
            AddHandler button.ButtonClicked, AddressOf wwp
            AddHandler button.CustomButtonClicked, AddressOf wwq
            AddHandler button.GetWindowReady, AddressOf HandleSplitButtonSymbolClick
        End If
        PlotDrawingHelpers.DrawSymbolByIndex(12, symbol, button.Image)
    End Sub
    ''' <summary>
    ''' Kind 0 reacts when focus leaves the box and kind 1 on every edit. Any other kind attaches
    ''' nothing. With kind 1 outside initialization, the assignment below already fires wvv once.
    ''' </summary>
    Private Sub SetTextBoxText(ByVal kind As Integer, ByRef box As TextBoxNC, text As String)
        If _initializing = True Then
        Else
            Select Case kind
                Case 0
                    AddHandler box.Leave, AddressOf wvv
                Case 1
                    AddHandler box.TextChanged, AddressOf wvv
            End Select
        End If
        CType(box, TextBox).Text = text
    End Sub
    ''' <summary>
    ''' When Panel1's height equals GlobalState.ajtn, neither panel is fixed and both share a
    ''' resize. Otherwise Panel2 keeps its size and Panel1 absorbs the change.
    ''' </summary>
    Private Sub UpdateFixedPanel(ByRef splitter As System.Windows.Forms.SplitContainer)
        If splitter.Panel1.Height = GlobalState.ajtn Then
            splitter.FixedPanel = FixedPanel.None
        Else
            splitter.FixedPanel = FixedPanel.Panel2
        End If
    End Sub
    Private Sub SetupPanelsAndMouse()
        Dim ctrl As System.Windows.Forms.Control
        For Each page As TabPage In OptionsTabs.TabPages
            ' ToArray takes a snapshot of the page's controls. Adding a control to another parent
            ' removes it from page.Controls, and changing that collection during enumeration would
            ' throw.
            For Each ctrl In page.Controls.Cast(Of System.Windows.Forms.Control).ToArray()
                OptionsBorderPanel.Controls.Add(ctrl)
            Next
        Next
        ' Every ButtonOrange on the plot panel gets wxy on MouseDown. _mouseHandlerCount keeps
        ' counting across repeated calls.
        For Each ctrl In PlotPanel.Controls
            If TypeOf ctrl Is ButtonOrange Then
                _mouseHandlerCount += 1
                AddHandler ctrl.MouseDown, AddressOf wxy
            End If
        Next
        ' Simulates a left click at (0,0) to select the starting button for the subtype. Other
        ' subtypes select nothing.
        Select Case ScatterPlot.PlotSubType
            Case 1
                Call wxy(ButtonOrange2, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, 0, 0, 0))
            Case 2
                Call wxy(ZAxisButton, New System.Windows.Forms.MouseEventArgs(System.Windows.Forms.MouseButtons.Left, 1, 0, 0, 0))
        End Select
    End Sub
    ''' <summary>
    ''' _itemNames gets indices 0 to 48. Entries not assigned below stay Nothing, so any label
    ''' mapped to them receives Nothing as its text.
    ''' </summary>
    Private Sub LocalizeTexts()
        Dim subType As Integer
        Dim ctrl As System.Windows.Forms.Control, index As Integer
        _maxTextIndex = 48
        ReDim _itemNames(_maxTextIndex)
        subType = ScatterPlot.PlotSubType
        ' Slots 1 and 48 both receive the subtype-specific name. For a subtype other than 1 or 2,
        ' both stay Nothing.
        Select Case subType
            Case 1
                _itemNames(1) = StringTable.GetString(3489498)
                _itemNames(48) = StringTable.GetString(3489498)
            Case 2
                _itemNames(1) = StringTable.GetString(3489640)
                _itemNames(48) = StringTable.GetString(3489640)
        End Select
        _itemNames(2) = StringTable.GetString(3489587)
        _itemNames(3) = StringTable.GetString(3489559)
        _itemNames(25) = StringTable.GetString(3489508)
        _itemNames(12) = StringTable.GetString(3489596)
        _itemNames(7) = StringTable.GetString(3489537)
        _itemNames(15) = StringTable.GetString(3489620)
        _itemNames(8) = StringTable.GetString(3489668)
        _itemNames(6) = StringTable.GetString(3489685)
        _itemNames(24) = StringTable.GetString(3489473)
        _itemNames(4) = StringTable.GetString(3489720)
        _itemNames(31) = StringTable.GetString(3489782)
        ' Button captions come from _buttonTexts, not _itemNames. Only the upper bound is checked,
        ' so GetIndexFromName must return a non-negative index.
        For Each ctrl In PlotPanel.Controls
            If TypeOf ctrl Is System.Windows.Forms.Button Then
                index = DelimitedTextParser.GetIndexFromName(ctrl.Name)
                If index <= _maxTextIndex Then ctrl.Text = _buttonTexts(index)
            End If
        Next
        ' Labels are found only on the tab pages. Because SetupPanelsAndMouse moves those controls
        ' into OptionsBorderPanel, this must run before it, or no labels are updated.
        For Each page As TabPage In OptionsTabs.TabPages
            For Each item As System.Windows.Forms.Control In page.Controls
                If TypeOf item Is PanelLabelTop Then
                    index = DelimitedTextParser.GetIndexFromName(item.Name)
                    If index <= _maxTextIndex Then CType(item, PanelLabelTop).LabelText = _itemNames(index)
                End If
            Next
        Next
    End Sub

#End Region

End Class
