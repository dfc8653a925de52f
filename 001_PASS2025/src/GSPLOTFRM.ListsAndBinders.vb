' Fills the form's list boxes from PlotSettings and attaches the form's shared change handlers to
' editing controls. Each Fill method clears its list, adds one item per entry of a PlotSettings
' array or order map, then selects the index the caller passed. Each Bind method attaches handlers
' only while IsPictureEnabled is False, then writes the starting value or preset into the control.
' StartBackgroundUpdate either starts Worker on PlotSettings and _plotInput or records that a
' refresh is still owed. WireUpControls moves tab-page controls into FooterBorderPanel, hooks the
' header's ButtonOrange controls, then calls ButtonOrange_Click once for OrangeButton5 with a
' middle-button event.
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports GALVITRO
Imports Microsoft.Win32
Imports Extreme.Numerics
Imports TXTextControl
Partial Public Class GSPlotFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts ButtonOrange controls hooked by WireUpControls; it is only incremented, so each
    ''' further call adds to the earlier count.
    ''' </summary>
    Dim old As Integer

    ''' <summary>
    ''' Comments are numbered from 1 but list items from 0, so comment j becomes item j - 1 and is
    ''' checked when its Active flag is nonzero.
    ''' </summary>
    Sub FillCommentList(ByVal index As Integer)
        Dim j As Integer
        Dim bfd As Boolean

        CheckedListBox34.Items.Clear()
        For j = 1 To PlotSettings.Labs.NumComments
            bfd = PlotSettings.Labs.Comments(j).Active <> 0
            CheckedListBox34.Items.Add(PlotSettings.Labs.Comments(j).Text, bfd)
        Next j
        ' The index is bounded against NumComments - 1, the position of the last item; with no
        ' comments that bound is -1, which leaves no item selected.
        index = NumericHelpers.MinOfTwoInts(index, PlotSettings.Labs.NumComments - 1)
        CheckedListBox34.SelectedIndex = index
    End Sub


    ''' <summary>
    ''' Builds one checked entry per extra-symbol group, labelled by its 1-based group number and
    ''' checked from its Active flag.
    ''' </summary>
    Sub FillExtraSymbolList(ByVal index As Integer)
        Dim j As Integer
        Dim bfd As Boolean

        CheckedList47.Items.Clear()
        For j = 1 To PlotSettings.ExtraSymbols.NumGroups
            bfd = PlotSettings.ExtraSymbols.Ref(j).Active <> 0
            CheckedList47.Items.Add("Adv Pt Group " & j.ToString, bfd)
        Next j
        ' Subtracting 1 turns a group number counted from 1 into a list position counted from 0,
        ' so group 3 selects item 2; the 0 is the floor passed alongside it.
        index = NumericHelpers.MaxIntValue(index - 1, 0)
        CheckedList47.SelectedIndex = index
    End Sub

    ''' <summary>
    ''' The value is written after the handler is attached, so a ValueChanged raised by this
    ''' assignment reaches nupMarginSPP_ValueChanged.
    ''' </summary>
    Private Sub BindSpinBox(ByRef TB As SpinBoxNC, ByVal value As Integer)

        If IsPictureEnabled = False Then
            AddHandler TB.ValueChanged, AddressOf nupMarginSPP_ValueChanged
        End If
        TB.Value = value
    End Sub


    Private Sub BindButton(ByRef x As Button)
        ' Changed so that this code is not triggered by the tab change code

        If IsPictureEnabled = False Then
            AddHandler x.Click, AddressOf btnAxesFont_Click
        End If
    End Sub

    '   Moves each responsibility of dropdown=dropup and button click 
    '       into their specified void

    Private Sub BindSplitButton(ByRef X As SplitButton, ByRef Y As ChartModel.FillStructure)


        ' All three split-button events are wired only when IsPictureEnabled is False, but the
        ' fill preset below is applied in every case.
        If IsPictureEnabled = False Then
            AddHandler X.CustomButtonClicked, AddressOf FillButton_Click
            AddHandler X.ButtonClicked, AddressOf FillButton_OnClick
            AddHandler X.GetWindowReady, AddressOf OnSplitButtonAction
        End If
        Call ChartRenderer.ApplyFillPreset(1, 0, X, Y)
    End Sub

    Private Sub BindComboBox(ByRef x As ComboBoxNC, ByVal CurrText As String, ByVal value As String)
        ' Changed so that this code is not triggered by the tab change code
        Dim y As ComboBox

        If IsPictureEnabled = False Then
            AddHandler x.Leave, AddressOf ComboBox_SelectedIndexChanged2
            AddHandler x.SelectedValueChanged, AddressOf ComboBox_SelectedIndexChanged2
        End If
        ' y and x refer to the same control, so filling y fills x, and assigning y back to x keeps
        ' the same reference.
        y = x
        With y
            ' The line below is cannot be ComboField.Sorted = True since this resorts the list box.
            WindowHelpers.PopulateComboBox(y, CurrText)
            x.Text = value
        End With


        x = y

    End Sub

    ''' <summary>
    ''' Populates the combo box and then selects by position, so Index must be -1 or lie within the
    ''' items PopulateComboBox added.
    ''' </summary>
    Private Sub BindComboBoxIndex(ByRef xcombo As ComboBoxNC, ByVal CurrText As String, ByVal Index As Integer)
        ' Changed so that this code is not triggered by the tab change code
        Dim ycombo As ComboBox

        If IsPictureEnabled = False Then
            AddHandler xcombo.SelectedIndexChanged, AddressOf tcBFAxLabs_Selected
        End If
        ycombo = xcombo
        With ycombo
            ' NO: The line below is cannot be x.Sorted = True since this resorts the list box.
            WindowHelpers.PopulateComboBox(ycombo, CurrText)
            xcombo.SelectedIndex = Index
        End With

        xcombo = ycombo

    End Sub


    ''' <summary>
    ''' Attaches the three line-group split-button handlers when IsPictureEnabled is False, then
    ''' always applies line-group preset 0 to X and Y.
    ''' </summary>
    Private Sub BindLineGroupButton(ByRef X As SplitButton, ByRef Y As ChartModel.LineGroupsStructure)

        If IsPictureEnabled = False Then
            AddHandler X.GetWindowReady, AddressOf OnSplitButtonNumberSelected
            AddHandler X.ButtonClicked, AddressOf LGButton_OnClick
            AddHandler X.CustomButtonClicked, AddressOf LGButton_CustomClick
        End If
        ChartRenderer.ApplyLineGroupsPreset(0, X, Y)
    End Sub

    Private Sub BindSymbolButton(ByRef X As SplitButton, ByRef Y As ChartModel.SymbolStructure)


        If IsPictureEnabled = False Then
            AddHandler X.ButtonClicked, AddressOf ESButton_Click
            AddHandler X.CustomButtonClicked, AddressOf ESButton_CustomClick
            AddHandler X.GetWindowReady, AddressOf OnSplitButtonDropDown
        End If
        ' Passes the button's current Image together with the symbol settings Y to ChartRenderer.
        ChartRenderer.RenderSymbolByKind(12, Y, X.Image)
    End Sub

    Private Sub BindTextBox(ByVal sign As Integer, ByRef txtbox As TextBoxNC, ByVal value As String)
        ' Changed so that this code is not triggered by the tab change code

        If IsPictureEnabled = False Then
            ' sign 0 checks the number when focus leaves the box, sign 1 on every text change, and
            ' any other value attaches no handler while still setting the text.
            Select Case sign
                Case 0
                    AddHandler txtbox.Leave, AddressOf txtNumber_Changed
                Case 1
                    AddHandler txtbox.TextChanged, AddressOf txtNumber_Changed
                Case Else
            End Select
        End If
        txtbox.Text = value
    End Sub

    Sub FillPaintOrderList(ByVal index As Integer)
        ' A rather crude approach here that could cause problems when other lists are added
        Dim CLBx(24) As String
        Dim k As Integer
        Dim oldTop As Integer

        ' The order always spans positions 0 to 19, which gives twenty list items.
        PlotSettings.NumPaintListBoxOrder = 19
        ' The label table is resized to 0..458 so that its sparse keys, up to 458, are valid
        ' indices; keys that are never assigned stay Nothing.
        ReDim CLBx(458)
        CLBx(0) = "Background Fills"
        CLBx(15) = "Background Object"
        CLBx(2) = "Background Lines"
        CLBx(25) = "Background Annotation"
        CLBx(12) = "Vertical Axis"
        CLBx(7) = "Lines"
        CLBx(8) = "Secondary G. W."
        CLBx(1) = "Advanced Point Group"
        CLBx(6) = StringTable.GetText(3276171)
        CLBx(24) = StringTable.GetText(3276167)
        ' Subtypes 30 through 97 inclusive get graph wording here and for both axis labels below;
        ' all other subtypes get the contour wording.
        If PlotSettings.PlotSubType >= 30 And PlotSettings.PlotSubType <= 97 Then
            CLBx(4) = "Graph Window"
        Else
            CLBx(4) = "Contour Window"
        End If
        CLBx(3) = "Color Key"
        CLBx(64) = StringTable.GetText(3276695)
        CLBx(26) = "Free Group"
        CLBx(68) = StringTable.GetText(3276785)
        CLBx(18) = StringTable.GetText(3276782)
        CLBx(48) = StringTable.GetText(3276775)
        CLBx(31) = StringTable.GetText(3274991)
        CLBx(67) = StringTable.GetText(3275171)
        If PlotSettings.PlotSubType >= 30 And PlotSettings.PlotSubType <= 97 Then
            CLBx(121) = "X Axis"
        Else
            CLBx(121) = "Level Axis"
        End If
        CLBx(65) = StringTable.GetText(3275434)
        CLBx(41) = StringTable.GetText(3275514)
        CLBx(120) = StringTable.GetText(3274161)
        CLBx(86) = StringTable.GetText(3263567)
        If PlotSettings.PlotSubType >= 30 And PlotSettings.PlotSubType <= 97 Then
            CLBx(87) = "Y Axis"
        Else
            CLBx(87) = "World Axis"
        End If
        CLBx(88) = StringTable.GetText(3261723)
        CLBx(10) = "Bottom Annotation"
        CLBx(112) = StringTable.GetText(3261987)
        CLBx(9) = "Top Annotation"
        CLBx(30) = StringTable.GetText(3261975)
        CLBx(458) = StringTable.GetText(3262068)
        CLBx(66) = StringTable.GetText(3262025)
        CLBx(107) = StringTable.GetText(3262119)
        CLBx(113) = StringTable.GetText(3262099)
        CLBx(19) = StringTable.GetText(3262090)
        CLBx(102) = StringTable.GetText(3262189)

        SeriesListBox.Items.Clear()
        ' An older, shorter order array is extended with identity entries: a stored top of 14
        ' gives slots 15 to 19 the values 15 to 19, and entries already stored are kept.
        If (PlotSettings.PaintListBoxOrder.Length - 1) < PlotSettings.NumPaintListBoxOrder Then
            oldTop = PlotSettings.PaintListBoxOrder.Length - 1
            ReDim Preserve PlotSettings.PaintListBoxOrder(PlotSettings.NumPaintListBoxOrder)
            For k = oldTop + 1 To PlotSettings.NumPaintListBoxOrder
                PlotSettings.PaintListBoxOrder(k) = k
            Next k
        End If


        ' Each position k shows the label whose key is stored at PaintListBoxOrder(k), so
        ' reordering the stored array reorders the list.
        For k = 0 To PlotSettings.NumPaintListBoxOrder
            SeriesListBox.Items.Add(CLBx(PlotSettings.PaintListBoxOrder(k)))
        Next k
        SeriesListBox.SelectedIndex = index
    End Sub


    Sub FillLegendList(ByVal index As Integer)
        ' A rather crude approach here that could cause problems when other lists are added
        Dim CLBx(24) As String
        Dim k As Integer

        ListBox78.Items.Clear()
        ' The label table is sized to NumEntryOrder, and EntryOrder maps each list position, 0
        ' through NumEntryOrder inclusive, to one of the label keys set below.
        ReDim CLBx(PlotSettings.Legend.NumEntryOrder)
        CLBx(0) = "Color Key Zones"
        If (PlotSettings.PlotSubType >= 30) And (PlotSettings.PlotSubType <= 97) Then
            CLBx(1) = "Graph Window"
        Else
            CLBx(1) = "Limit Lines"
        End If
        CLBx(2) = "Legend Background"
        CLBx(12) = StringTable.GetText(3266128)

        For k = 0 To PlotSettings.Legend.NumEntryOrder
            ListBox78.Items.Add(CLBx(PlotSettings.Legend.EntryOrder(k)))
        Next k
        ListBox78.SelectedIndex = index
    End Sub


    Sub FillHorizontalBorderList(ByVal index As Integer)
        Dim k As Integer

        ListBox18.Items.Clear()


        ' Positions 0 to 12 give thirteen items, each labelled through _borderLabels by the key
        ' stored in BorderOrderHort.
        For k = 0 To 12
            ListBox18.Items.Add(_borderLabels(PlotSettings.BorderOrderHort(k)))
        Next k
        ListBox18.SelectedIndex = index
    End Sub


    Sub FillVerticalBorderList(ByVal index As Integer)
        Dim k As Integer

        ListBox13.Items.Clear()

        ' Same thirteen-item mapping as the horizontal list, but read from BorderOrderVert.
        For k = 0 To 12
            ListBox13.Items.Add(_borderLabels(PlotSettings.BorderOrderVert(k)))
        Next k
        ListBox13.SelectedIndex = index
    End Sub


    Private Sub StartBackgroundUpdate()

        If IsPictureEnabled Then
            ' A new run starts only when no run is marked pending and no load is in progress;
            ' _pendingHeight is set to 1 before launch and marks the run as active.
            If _pendingHeight = 0 And _isLoading = 0 Then
                _pendingHeight = 1
                BoundaryCalculator.InitializePlotInput(_plotInput)
                ' _pendingStep is cleared only in the case where it is 1 and the prepared input's
                ' GraphicsInitType is 1.
                If _pendingStep = 1 AndAlso _plotInput.SplineParameters.GraphicsInitType = 1 Then
                    _pendingStep = 0
                End If
                _needsRefresh = 0
                ' The worker receives the settings and the prepared input as a two-element object
                ' array, in that order.
                Worker.RunWorkerAsync(New Object() {PlotSettings, _plotInput})
                Exit Sub
            End If
            ' When a run cannot start now, the flag records that another update is still needed.
            _needsRefresh = 1
        End If
    End Sub


    Private Sub WireUpControls()
        Dim Twn As TabPage
        Dim X As Control
        Dim Z As Control

        ' Tones down the flicker when we set up all the tabs

        For Each Twn In MainTabControl.TabPages
            ' The controls are copied to an array first, because moving a control to another
            ' parent removes it from Twn.Controls, which would break a For Each over that live
            ' collection.
            Dim Xs(Twn.Controls.Count - 1) As Control
            Twn.Controls.CopyTo(Xs, 0)
            For Each X In Xs
                ' the combobox is invisible when it is removed from it.
                ' Bigfontdlg needs to make all the fonts visible when a new font is selected
                If Not X.Contains(FooterBorderPanel) Then FooterBorderPanel.Controls.Add(X)
            Next
        Next Twn

        ' Only ButtonOrange controls get the MouseDown handler, and each one found increments old.
        For Each Z In HeaderPanel.Controls
            If TypeOf Z Is ButtonOrange Then
                old += 1
                AddHandler Z.MouseDown, AddressOf ButtonOrange_Click
            End If
        Next

        ' This will ensure that all the background controls are visible, and
        '   the mainstream ones are visible and loaded. We can then work to untangle them

        Call ButtonOrange_Click(OrangeButton5, New MouseEventArgs(Windows.Forms.MouseButtons.Middle, 1, 0, 0, 0))

    End Sub

End Class
