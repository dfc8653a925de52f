' Wires the histogram form's menus, buttons, spin boxes, combo boxes and split buttons to their
' handlers and passes user actions into the Histogram model. Menu and button clicks either build
' the histogram or load its settings from a notes file, and both paths end by calling
' DoPrintDefinitions. The Bind helpers always give a control its starting value but attach change
' handlers only while IsInitializing is False, so calling them with the flag set just resets
' values. Symbol split-button clicks update the symbol group chosen by the button's name, then
' call StartBackgroundWork.
Imports GALVITRO
Imports System.IO
Partial Public Class HistogramFrm
    Inherits Form

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses below attach to these menu items, such as
    ''' OpenMenuItem and CloseMenuItem.
    ''' </summary>
    Friend WithEvents FileSeparator As ToolStripSeparator
    Private WithEvents OpenMenuItem As ToolStripMenuItem
    Private WithEvents SaveMenuItem As ToolStripMenuItem
    Private WithEvents HelpSeparator As ToolStripSeparator
    Private WithEvents PrintMenuItem As ToolStripMenuItem
    Friend WithEvents HelpMenuItem As ToolStripMenuItem
    Private WithEvents Menu_Help As ToolStripMenuItem
    Private WithEvents CloseMenuItem As ToolStripMenuItem
    Friend WithEvents MainPanel As GALVITRO2.PanelNC
    Friend WithEvents ActionButton As GALVITRO2.ButtonOrange
    Friend WithEvents BottomPanel2 As GALVITRO2.PanelNC
    Friend WithEvents RichTextBox_Notes As RichTextBox
    Private WithEvents ShapeHolder As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents OutlineShape As Microsoft.VisualBasic.PowerPacks.RectangleShape

    ''' <summary>
    ''' Reached from both the button and the menu item; the histogram is built before
    ''' DoPrintDefinitions runs.
    ''' </summary>
    Private Sub ApplyHistogram(sender As Object, e As EventArgs) Handles HistogramBtn.Click, HistogramMenuItem.Click
        HistogramPlotter.BuildHistogram(AxisIndex, Histogram)
        DoPrintDefinitions()
    End Sub

    Private Sub OpenHistogramFile(sender As Object, e As EventArgs) Handles NotesBntOpen.Click, OpenMenuItem.Click 'opens a file selection window and reads the histogram settings from the selected file
        Dim myDialog As New OpenFileDialog()
        myDialog.Filter = txt.RtfFilter
        myDialog.Title = txt.OpenNotes
        ' The dialog opens in the last notes folder used. That folder is updated from the chosen
        ' file before reading, so it changes even if the read fails.
        myDialog.InitialDirectory = GlobalState.NotesDirectory
        ' On Cancel the jump skips both reading and the Try block, so no reader is ever opened.
        If myDialog.ShowDialog <> Windows.Forms.DialogResult.OK Then GoTo DoneOpen
        GlobalState.NotesDirectory = FileAndDialogHelper.GetFolder(myDialog.FileName)
        Dim sr As StreamReader
        sr = New StreamReader(myDialog.FileName)
        Try
        Dim myRTF As String
        ' The whole file is read as one string and converted before ReadHistogram parses it into
        ' Histogram.
        myRTF = Support.ConvertFileText((sr.ReadToEnd))
        HistogramPlotter.ReadHistogram(myRTF, Histogram)
        DoPrintDefinitions()
        Finally
        ' Finally closes the reader even when conversion or parsing throws, so the file is not
        ' left locked.
        sr.Close()
        End Try
DoneOpen:
        myDialog = Nothing
    End Sub

    Private Sub ShowAbout(sender As Object, e As EventArgs) Handles CloseMenuItem.Click, ActionButton.Click
        WindowMessenger.SendText("", 0)
    End Sub

    Private Sub OnSplitButtonIndexChanged(sender As Object, e As EventArgs)
        ' The fixed 0 is the first argument to DrawSplitButtonSegments for whichever split button
        ' raised the event.
        ButtonImages.DrawSplitButtonSegments(0, CType(sender, GALVITRO2.SplitButton))
    End Sub

    Private Sub OnSplitButtonWindowRequest(sender As Object, e As EventArgs)
        ButtonImages.SetupSplitButtonLayout(CType(sender, GALVITRO2.SplitButton))
    End Sub

    Sub OnSymbolButtonClicked(sender As Object, e As EventArgs)
        Dim button As GALVITRO2.SplitButton = CType(sender, GALVITRO2.SplitButton)
        ' SelectedIndex is zero-based and the symbol style is one-based, so picking the first
        ' entry gives style 1.
        Dim selectedSymbol As Integer = button.SelectedIndex + 1
        Dim prefix As String
        Dim groupIndex As Integer
        ' groupIndex comes from the button's Name. It indexes both Histogram.Symbols.Group and
        ' SplitButtons, so the name must encode the group whose button is being updated.
        DelimitedTextParser.SplitControlName(button.Name, prefix, groupIndex)
        ButtonImages.SetSymbolStyle(selectedSymbol, Histogram.Symbols.Group(groupIndex))
        PlotDrawingHelpers.DrawSymbolByIndex(3, Histogram.Symbols.Group(groupIndex), SplitButtons(groupIndex).Image)
        StartBackgroundWork()
    End Sub

    Private Sub OnSplitButtonWindowReady(sender As Object, e As EventArgs)
        ButtonImages.ApplySplitButtonImages(CType(sender, GALVITRO2.SplitButton))
    End Sub

    Private Sub SetSpinFromMenuItem(sender As Object, e As EventArgs) Handles SpinMenuItemA1.Click, SpinMenuItemA2.Click, SpinMenuItemA3.Click, SpinMenuItemA4.Click, SpinMenuItemA5.Click, SpinMenuItemA6.Click, SpinMenuItemA7.Click, SpinMenuItemA8.Click, SpinMenuItemA9.Click, SpinMenuItemA10.Click, SpinMenuItemA11.Click
        ' Goes from the clicked item to its ContextMenuStrip, then to the NumericUpDown that
        ' opened it. The item text must parse as an integer inside that control's Minimum to
        ' Maximum, because CInt and NumericUpDown.Value reject anything else.
        CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, NumericUpDown).Value = CInt(CType(sender, ToolStripMenuItem).Text)
    End Sub

    Private Sub SetSpinFromMenuItemClick(sender As Object, e As EventArgs) Handles SpinMenuItemB1.Click, SpinMenuItemB2.Click, SpinMenuItemB3.Click, SpinMenuItemB4.Click, SpinMenuItemB5.Click, SpinMenuItemB6.Click, SpinMenuItemB7.Click, SpinMenuItemB8.Click, SpinMenuItemB9.Click, SpinMenuItemB10.Click, SpinMenuItemB11.Click
        CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, NumericUpDown).Value = CInt(CType(sender, ToolStripMenuItem).Text)
    End Sub

    Private Sub RefreshPictureBox()
        Dim picStream As FileStream
        HistogramPictureBox68.SizeMode = GlobalState.PictureSizeMode
        ' The metafile is opened, the image is taken from the stream, and the stream is closed at
        ' once.
        picStream = New FileStream(ScatterPlot.SPL.MetaFileName, FileMode.Open)
        HistogramPictureBox68.Image = ChartRenderer.ImageFromStreamCopy(picStream)
        picStream.Close()
        ' Right and bottom padding are added to the size and left and top padding become the
        ' location. An image of 400 by 300 with padding 10 gives a box of 410 by 310 placed at
        ' (10, 10).
        HistogramPictureBox68.Size = New Size(HistogramPictureBox68.Image.Width + HistogramPanel67.Padding.Right, HistogramPictureBox68.Image.Height + HistogramPanel67.Padding.Bottom)
        HistogramPictureBox68.Location = New Point(HistogramPanel67.Padding.Left, HistogramPanel67.Padding.Top)
        ' In display mode 0 the progress form is closed; any other mode applies the scatter plot's
        ' parameters instead.
        If GlobalState.PlotDisplayMode = 0 Then
            FormRegistry.AppState.ProgressForm.Close()
        Else
            PlotDrawingHelpers.ApplyInParams(ScatterPlot.SPL)
        End If
    End Sub

    Private Sub LoadComments(TypeRow As Integer)
        Dim boxState As Boolean
        Dim n, m As Integer
        SecondChannelList.Items.Clear()
        With Histogram.Labs
            n = .NumComments
            m = 1
            ' Comments are stored from index 1 to NumComments, while list items start at 0. Each
            ' Active value other than zero shows as a checked item.
            Do Until m > n
                boxState = .Comments(m).Active <> 0
                SecondChannelList.Items.Add(.Comments(m).Text, boxState)
                m += 1
            Loop
            ' TypeRow is limited against NumComments - 1, the last list index. With 4 comments a
            ' requested row of 6 becomes 3.
            TypeRow = NumericHelpers.MinOfTwoInts(TypeRow, Histogram.Labs.NumComments - 1)
            SecondChannelList.SelectedIndex = TypeRow
        End With
    End Sub
    Private Sub ReserveSlot(TypeRow As Integer)
    End Sub

    Private Sub RefreshSplitPanel(sender As Object, e As EventArgs)
        ' The comments panel label is redrawn before the picture box display is refreshed.
        WindowHelpers.DoCommentsPnlLbl(LeftMargin, OuterSplitContainer)
        PicBox_Display()
    End Sub

    Private Sub BindSpinBox(ByRef sender As SpinBoxNC, DefaultValue As Integer)
        If Not IsInitializing Then
            ' The handler is attached before the value is set, so a default that differs from the
            ' current value raises ValueChanged.
            AddHandler CType(sender, NumericUpDown).ValueChanged, AddressOf DoValueChanged
        End If
        ' Clamps the default into range, because NumericUpDown.Value throws outside Minimum to
        ' Maximum. With a range of 1 to 10, a default of 15 becomes 10 and -2 becomes 1.
        If DefaultValue < sender.Minimum Then
            CType(sender, NumericUpDown).Value = sender.Minimum
        ElseIf DefaultValue > sender.Maximum Then
            CType(sender, NumericUpDown).Value = sender.Maximum
        Else
            CType(sender, NumericUpDown).Value = DefaultValue
        End If
    End Sub
    Private Sub BindButton(ByRef sender As Button)
        If Not IsInitializing Then
            AddHandler sender.Click, AddressOf PlotPropertiesPnlLbl_Click
        End If
    End Sub
    Private Sub BindSplitButton(ByRef sender As GALVITRO2.SplitButton, ByRef FillStyle As ChartModel.FillStructure)
        If Not IsInitializing Then
            AddHandler sender.ButtonClicked, AddressOf FillSplitButtonButtonClicked
            AddHandler sender.CustomButtonClicked, AddressOf FillSplitButtonCustomButtonClicked
            AddHandler sender.GetWindowReady, AddressOf OnSplitButtonWindowRequest
        End If

        ' The fill image setup runs on every call, whether or not the handlers were attached.
        ButtonImages.SetupFillSplitButton(1, 0, sender, FillStyle)
    End Sub
    Private Sub BindComboBox(ByRef sender As ComboBoxNC, Typ As String, DefaultIndex As Integer)
        If Not IsInitializing Then
            AddHandler sender.SelectedIndexChanged, AddressOf ComboBxIndex_Changed
            ' Items are filled only on the first, non-initializing pass, so SelectedIndex relies
            ' on a list that already exists.
            WindowHelpers.PopulateComboBox(sender, Typ)
        End If
        CType(sender, ComboBox).SelectedIndex = DefaultIndex
    End Sub

    Private Sub BindComboText(ByRef sender As ComboBoxNC, Typ As String, DefaultVal As Double)
        If Not IsInitializing Then
            AddHandler sender.Leave, AddressOf ComboBxText_Changed
            AddHandler sender.SelectedIndexChanged, AddressOf ComboBxSelIndex_Changed
            WindowHelpers.PopulateComboBox(sender, Typ)
        End If
        ' Only Text is set here, formatted from the numeric default, not a list selection.
        CType(sender, ComboBox).Text = ButtonImages.FormatOptionalNumber(DefaultVal)
    End Sub
    Private Sub BindComboValue(ByRef sender As ComboBoxNC, Typ As String, DefaultText As String)
        If Not IsInitializing Then
            AddHandler sender.Leave, AddressOf ComboBxSelTextIndex_Changed
            AddHandler sender.SelectedValueChanged, AddressOf ComboBxSelTextIndex_Changed
        End If
        ' Unlike BindComboBox, the list is refilled on every call before the default is applied.
        WindowHelpers.PopulateComboBox(sender, Typ)
        CType(sender, ComboBox).Text = DefaultText
    End Sub

    Private Sub BindComboIndex(ByRef sender As ComboBoxNC, Typ As String, DefaultIndex As Integer)
        If Not IsInitializing Then
            AddHandler sender.SelectedIndexChanged, AddressOf ComboBxSelIndex_Changed
        End If
        WindowHelpers.PopulateComboBox(sender, Typ)
        CType(sender, ComboBox).SelectedIndex = DefaultIndex
    End Sub
    Private Sub BindSymbolButton(ByRef sender As GALVITRO2.SplitButton, ByRef symStruc As ChartModel.SymbolStructure)
        Try
            If Not IsInitializing Then
                AddHandler sender.ButtonClicked, AddressOf OnSymbolButtonClicked
                AddHandler sender.CustomButtonClicked, AddressOf FigureSplitButtonCustomButtonClicked
                AddHandler sender.GetWindowReady, AddressOf OnSplitButtonWindowReady
            End If
            ' The icon is drawn on every call. Any exception from wiring or drawing is caught and
            ' dropped, so binding continues with the next control.
            PlotDrawingHelpers.DrawSymbolByIndex(3, symStruc, sender.Image)
        Catch

        End Try
    End Sub
End Class
