' Connects the scatter plot dialog's controls to the chart model and shows the rendered plot. The
' reset and load handlers rewrite ScatterPlotType and then call LoadPlotToDialogBoxes so the
' controls match the model. The Bind helpers attach change handlers only while IsBusy is False and
' always assign the control's value. PicBox_Display and ShowMetaFile read the rendered image file
' named by ScatterPlotInType and fit the picture box to it inside LegendPanel3's padding.
Imports GALVITRO

Partial Public Class ScatterPlotFrm1
    Inherits Form

    Private WithEvents LoadMenuItem As ToolStripMenuItem
    Private WithEvents Menu_Help As ToolStripMenuItem
    Private WithEvents OnlineHelpMenuItem As ToolStripMenuItem
    Friend WithEvents OptionsPanel6 As GALVITRO2.PanelNC
    Friend WithEvents SaveMenuItem2 As ToolStripMenuItem
    Friend WithEvents OnlineHelpButton As GALVITRO2.ButtonOrange
    Friend WithEvents TitleHeadingLine As GALVITRO2.HeadingLine
    Private WithEvents FrameRectangle As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Private WithEvents ShapeHost As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents TitleUnderline3 As GALVITRO2.HeadingUnderline
    Friend WithEvents SectionHeadingOne As GALVITRO2.HeadingLine
    Friend WithEvents SectionHeadingTwo As GALVITRO2.HeadingLine
    Friend WithEvents SectionHeadingThree As GALVITRO2.HeadingLine
    Friend WithEvents SectionHeadingFour As GALVITRO2.HeadingLine

    ''' <summary>
    ''' ShowMetaFile takes the image file name from its SPL member and passes SPL to
    ''' PlotDrawingHelpers.ApplyInParams.
    ''' </summary>
    Friend ScatterPlotInType As ChartModel.ScatterPlotInType

    Private Sub OnResetClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click, ResetMenuItem.Click
        ' The reset changes the model only, so the dialog boxes must be reloaded afterwards to
        ' show the new values.
        ButtonImages.ResetScatterPlot(ScatterPlotType)
        LoadPlotToDialogBoxes()
    End Sub

    Private Sub OnLoadClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadButton.Click, LoadFileMenuItem.Click
        Dim FileOpenDialog = New OpenFileDialog
        Dim FN As String
        Dim Sr As System.IO.StreamReader

        FileOpenDialog.Filter = StringTable.GetString(3580094)
        FileOpenDialog.Title = StringTable.GetString(3580054)
        FileOpenDialog.InitialDirectory = GlobalState.LibraryDirectory
        If (FileOpenDialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
            ' The chosen folder is kept so the next open dialog starts there.
            GlobalState.LibraryDirectory = FileAndDialogHelper.ExtractDirectory(FileOpenDialog.FileName)
            Sr = New System.IO.StreamReader(FileOpenDialog.FileName)
            ' Finally closes the reader even when conversion or parsing throws, and the exception
            ' still leaves this handler; in that case the dialog boxes are not reloaded.
            Try
                FN = Support.ConvertFileText(Sr.ReadToEnd)
                ChartSerializer.ParseScatterPlot(FN, ScatterPlotType)
                LoadPlotToDialogBoxes()
            Finally
                Sr.Close()
            End Try
        End If
        FileOpenDialog = Nothing
    End Sub

    Private Sub OnOnlineHelpClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles OnlineHelpMenuItem.Click, OnlineHelpButton.Click
        Dim HelpTopic As String = StringTable.GetString(3580350)
        ' The help topic text is sent with 0 as the second argument.
        WindowMessenger.SendText(HelpTopic, 0)
    End Sub

    Private Sub OnSplitButtonAClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim C As SplitButton
        C = CType(sender, SplitButton)
        ButtonImages.DrawSplitButtonSegments(0, C)


    End Sub

    ''' <summary>
    ''' BindSplitButton attaches this to a fill button's GetWindowReady event.
    ''' </summary>
    Private Sub OnSplitButtonBClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim C As SplitButton

        C = CType(sender, SplitButton)
        ButtonImages.SetupSplitButtonLayout(C)

    End Sub
    ''' <summary>
    ''' BindSplitButtonImage attaches this to a symbol button's GetWindowReady event.
    ''' </summary>
    Private Sub OnSplitButtonCClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim C As SplitButton

        C = CType(sender, SplitButton)
        ButtonImages.ApplySplitButtonImages(C)
    End Sub
    Private Sub OnPercentItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        PercentItem1.Click, PercentItem2.Click, PercentItem3.Click, PercentItem4.Click, _
        PercentItem5.Click, PercentItem6.Click, PercentItem7.Click, PercentItem8.Click, _
        PercentItem9.Click, PercentItem10.Click, PercentItem11.Click

        ' The clicked item's owning context menu gives the control that opened it, and this
        ' assumes that control is a NumericUpDown. The item text must parse as an integer, so an
        ' item reading "50" sets the value to 50. A standard NumericUpDown throws if the number
        ' falls outside its Minimum to Maximum range.
        Dim C As NumericUpDown = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, NumericUpDown)
        C.Value = CInt(CType(sender, ToolStripMenuItem).Text)


    End Sub

    Private Sub OnSizeItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        SizeItem1.Click, SizeItem2.Click, SizeItem3.Click, SizeItem4.Click, _
        SizeItem5.Click, SizeItem6.Click, SizeItem7.Click, SizeItem8.Click, _
        SizeItem9.Click, SizeItem10.Click, SizeItem11.Click

        ' Follows the same path as the percent items: from the menu to its source control, and the
        ' item text becomes the value.
        Dim C As NumericUpDown = CType(CType(CType(sender, ToolStripMenuItem).Owner, ContextMenuStrip).SourceControl, NumericUpDown)

        C.Value = CInt(CType(sender, ToolStripMenuItem).Text)
    End Sub

    Private Sub ShowMetaFile()
        Dim FS As IO.FileStream
        Dim Mode As Integer

        PlotPictureBox.SizeMode = GlobalState.PicBoxSizeMode

        ' FileMode.Open throws if the file does not exist. The stream is closed as soon as the
        ' image has been built from it.
        FS = New IO.FileStream(ScatterPlotInType.SPL.MetaFileName, System.IO.FileMode.Open)
        PlotPictureBox.Image = ChartRenderer.ImageFromStreamCopy(FS)
        FS.Close()

        ' The box is the image size plus the right and bottom padding, placed at the left and top
        ' padding. A 400 by 300 image with padding 10 on every side gives a 410 by 310 box at (10,
        ' 10).
        PlotPictureBox.Size = New System.Drawing.Size(PlotPictureBox.Image.Width + LegendPanel3.Padding.Right, PlotPictureBox.Image.Height + LegendPanel3.Padding.Bottom)
        PlotPictureBox.Location = New System.Drawing.Point(LegendPanel3.Padding.Left, LegendPanel3.Padding.Top)

        Mode = GlobalState.DisplayMode

        ' When DisplayMode is 0, the TXChart form is closed and the drawing parameters are not
        ' applied.
        If Mode = 0 Then
            FormRegistry.AppState.TXChart.Close()
            Exit Sub
        End If
        PlotDrawingHelpers.ApplyInParams(ScatterPlotInType.SPL)
    End Sub

    Private Sub FillCommentList(ByVal Index As Integer)
        Dim j, NumComments As Integer
        Dim Flag As Boolean
        CheckedListBox7.Items.Clear()
        NumComments = ScatterPlotType.Labs.NumComments

        ' The model's comments are numbered from 1, while the list box items are numbered from 0.
        For j = 1 To NumComments
            Flag = (ScatterPlotType.Labs.Comments(j).Active <> 0)
            CheckedListBox7.Items.Add(ScatterPlotType.Labs.Comments(j).Text, Flag)
        Next

        ' This keeps the selection within the list. With 3 comments and Index 5, the selection
        ' becomes min(5, 2) = 2. With no comments, Index becomes at most -1, which leaves nothing
        ' selected.
        Index = NumericHelpers.MinOfTwoInts(Index, ScatterPlotType.Labs.NumComments - 1)
        CheckedListBox7.SelectedIndex = Index
    End Sub

    Private Sub FillSymbolGroupList(ByVal Index As Integer)
        Dim NumGroups, I As Integer
        Dim Flag As Boolean
        CheckedListBox6.Items.Clear()

        NumGroups = ScatterPlotType.ExtraSymbols.NumGroups

        For I = 1 To NumGroups

            Flag = (ScatterPlotType.ExtraSymbols.Ref(I).Active <> 0)
            ' Each group is labelled with a looked-up prefix followed by its number, counting from
            ' 1.
            CheckedListBox6.Items.Add(StringTable.GetString(3587613) + I.ToString, Flag)
        Next
        ' Index is read as counting from 1 and is clamped at zero. Index 3 selects the third item,
        ' at position 2, and Index 0 selects the first.
        CheckedListBox6.SelectedIndex = NumericHelpers.MaxIntValue(Index - 1, 0)
    End Sub

    Private Sub SaveSplitterPosition(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The splitter position is saved first, and then the picture is redrawn for the new panel
        ' size.
        WindowHelpers.StoreSplitterPosition(_splitterPosition, MainSplitContainer)
        PicBox_Display()
    End Sub

    ''' <summary>
    ''' The handler is attached before the value is assigned, so that assignment can reach the
    ''' handler. When IsBusy is True, only the value is set.
    ''' </summary>
    Private Sub BindSpinBox(ByRef C As SpinBoxNC, ByVal Value As Integer)
        If Not IsBusy Then
            AddHandler C.ValueChanged, AddressOf OnSpinBoxValueChanged
        End If
        C.Value = Value
    End Sub

    Private Sub BindButton(ByRef C As Button)
        If Not IsBusy Then
            AddHandler C.Click, AddressOf OnButtonClicked
        End If
    End Sub

    Private Sub BindSplitButton(ByRef C As SplitButton, ByRef Fill As ChartModel.FillStructure)
        If Not IsBusy Then
            AddHandler C.ButtonClicked, AddressOf OnFillButtonClicked
            AddHandler C.CustomButtonClicked, AddressOf OnFillCustomButtonClicked
            AddHandler C.GetWindowReady, AddressOf OnSplitButtonBClick
        End If
        ' The button's image is drawn from the fill it edits.
        ButtonImages.ApplyFillImage(1, 0, C, Fill)
    End Sub

    Private Sub BindComboBox(ByRef C As ComboBoxNC, ByVal ListStr As String, ByVal Value As String)
        If Not IsBusy Then
            ' Both leaving the box and changing the selection go to the same handler.
            AddHandler C.Leave, AddressOf OnComboBoxChanged
            AddHandler C.SelectedValueChanged, AddressOf OnComboBoxChanged
        End If
        WindowHelpers.PopulateComboBox(C, ListStr)
        ' The list is filled before the text is set, so the value can match one of its entries.
        C.Text = Value
    End Sub

    Private Sub BindComboBoxIndex(ByRef C As ComboBoxNC, ByVal ListStr As String, ByVal Index As Integer)
        If Not IsBusy Then
            AddHandler C.SelectedIndexChanged, AddressOf OnComboBoxIndexChanged
        End If
        WindowHelpers.PopulateComboBox(C, ListStr)
        ' The index is applied to the newly filled list, so it must be -1 or less than the number
        ' of entries.
        C.SelectedIndex = Index
    End Sub

    Private Sub BindSplitButtonImage(ByRef C As SplitButton, ByRef Symbol As ChartModel.SymbolStructure)
        If Not IsBusy Then
            AddHandler C.ButtonClicked, AddressOf OnSymbolButtonClicked
            AddHandler C.CustomButtonClicked, AddressOf OnSymbolCustomButtonClicked
            AddHandler C.GetWindowReady, AddressOf OnSplitButtonCClick
        End If
        PlotDrawingHelpers.DrawSymbolByIndex(3, Symbol, C.Image)
    End Sub

    ''' <summary>
    ''' Mode 0 reports the text when focus leaves the box, and Mode 1 reports it on every text
    ''' change. Any other mode attaches no handler but still sets the text.
    ''' </summary>
    Private Sub BindTextBox(ByVal Mode As Integer, ByRef C As TextBoxNC, ByVal Value As String)
        If Not IsBusy Then
            Select Case Mode
                Case 0
                    AddHandler C.Leave, AddressOf OnTextBoxChanged
                Case 1
                    AddHandler C.TextChanged, AddressOf OnTextBoxChanged
            End Select
        End If
        C.Text = Value
    End Sub

    Public Sub PicBox_Display()
        ' Unlike the Bind helpers, this draws only while IsBusy is True, and it skips drawing when
        ' the form is minimized.
        If IsBusy AndAlso Not (WindowState = FormWindowState.Minimized) Then
            ShowMetaFile()
        End If
    End Sub

End Class
