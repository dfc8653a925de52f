' Implements the file and edit commands of the output form: save-as, export, print, zoom menu
' ticks, cut/copy/paste, undo/redo, find and font. File work goes through documentHandler, and
' editing commands go to textControl1. Cut and Copy of a file-backed image record the image's
' scaling in _horizontalScaling and _pageCount and set GlobalState.ClipboardMode and
' ClipboardImageSize. A later Paste reads that state to decide whether to re-insert the image from
' its file or do a plain paste. Text selections that pass CheckSelection are copied through a
' hidden TextControl loaded from a temporary save of the document.
Imports System.IO
Partial Public Class OutputFrm
    Inherits System.Windows.Forms.Form

#Region "FORM VARIABLES"

    Friend WithEvents MenuToolsMacros As ToolStripMenuItem
    Public WithEvents Menu_Tools_Macros_Home As ToolStripMenuItem
    Public WithEvents Menu_Tools_Macros_Play As ToolStripMenuItem
    Friend WithEvents MenuToolsSeparator As ToolStripSeparator
    Public WithEvents Menu_Tools_Validation As ToolStripMenuItem
    Public WithEvents Menu_Tools_InstallValidationTool As ToolStripMenuItem
    Public WithEvents Menu_Tools_ProcValidationTool As ToolStripMenuItem
    Public WithEvents Menu_Help_InstallValidationTool As ToolStripMenuItem
    Public WithEvents Menu_Help_ProcValidationTool As ToolStripMenuItem
    Friend WithEvents MenuToolsOptionOne As ToolStripMenuItem
    Friend WithEvents MenuToolsOptionTwo As ToolStripMenuItem
    Friend WithEvents MenuToolsOptionThree As ToolStripMenuItem
    Friend WithEvents MenuToolsOptionFour As ToolStripMenuItem
    Friend WithEvents MenuToolsOptionFive As ToolStripMenuItem
    Public WithEvents Menu_View_AppZoom As ToolStripMenuItem
    Public WithEvents Menu_View As ToolStripMenuItem
    Friend WithEvents MenuEditOptionOne As ToolStripMenuItem
    Friend WithEvents MenuEditOptionTwo As ToolStripMenuItem

    ''' <summary>
    ''' Compared against NumericConstants values to decide whether the form releases its
    ''' GlobalState.OutputForms slot on close and whether the save controls follow the dirty flag.
    ''' </summary>
    Private formType As Integer
    Public WithEvents RecentList As ContextMenuStrip
    Public WithEvents FavoritesList As ContextMenuStrip
    Public WithEvents CurrentsList As ContextMenuStrip
    ''' <summary>
    ''' Created with this form as owner; it holds the dirty flag, fills the recent-files menu, and
    ''' performs Save As and Export.
    ''' </summary>
    Friend documentHandler As New OutputFileHandler(Me)

#End Region

#Region "FORM RESIZE BEHAVIOR"

    ''' <summary>
    ''' Raises OnStateChanged with this form as sender and a new EventArgs, dropping the original
    ''' sender and arguments.
    ''' </summary>
    Private Sub RaiseStateChanged(sender As Object, e As EventArgs)
        OnStateChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' The OutputForms slot at _pageIndex is cleared before RefreshOpenForms runs, so the refresh
    ''' no longer sees this form in that slot.
    ''' </summary>
    Private Sub HandleFormClosed(sender As Object, e As FormClosedEventArgs)
        MyBase.Dispose()
        If Me.formType = NumericConstants.GetValue(2) Then GlobalState.OutputForms(_pageIndex) = Nothing
        '<---- liberar o variavel String / form Closed ---->
        FormReferenceHelper.RefreshOpenForms()
    End Sub

    ''' <summary>
    ''' When formType is zero, the enabled states are left as they are; otherwise NewItem follows
    ''' the handler's dirty flag and PrintButton copies it.
    ''' </summary>
    Private Sub UpdateSaveMenuState()
        If Me.formType <> 0 Then
            '<---- guardar Botó / Menu - File ---->
            NewItem.Enabled = Me.documentHandler.DocumentDirty
            PrintButton.Enabled = NewItem.Enabled
        End If
    End Sub

    ''' <summary>
    ''' The target menu item must be assigned before InitRecentFiles, because the handler fills that
    ''' item when the File menu opens.
    ''' </summary>
    Private Sub PopulateRecentFiles(sender As Object, e As EventArgs) Handles FileMenu.DropDownOpening
        Me.documentHandler.RecentFilesMenuItem = MainMenuItem
        Me.documentHandler.InitRecentFiles()
        ' The item is ticked whenever the recent-files option differs from the constant it is
        ' compared with.
        EleventhMenuItem.Checked = (GlobalState.RecentFilesOption <> NumericConstants.GetValue(0))
    End Sub

#End Region

#Region "BASIC FILE HANDLING"

    ''' <summary>
    ''' The window title and the open-forms list are refreshed only after the save succeeds. Any
    ''' exception is shown in a message box and not rethrown, so callers never see a failure.
    ''' </summary>
    Public Sub FileSaveAs()
        Try
            Me.documentHandler.FileSaveAs()
            Me.UpdateWindowTitle()
            FormReferenceHelper.RefreshOpenForms()
        Catch ex As Exception
            MessageBoxHelper.ShowMessage(ex.Message, StringTable.GetString(2973975))
        End Try
    End Sub

    ''' <summary>
    ''' Reports export failures in a message box with its own caption and does not rethrow them.
    ''' </summary>
    Public Sub FileExport()
        Try
            Me.documentHandler.Export()
        Catch ex As Exception
            MessageBoxHelper.ShowMessage(ex.Message, StringTable.GetString(2967114))
        End Try
    End Sub

#End Region

#Region "PRINT"

    Public Sub Print()
        Me.textControl1.Print(StringTable.GetString(2967450))
    End Sub

    Public Sub PrintPreview()
        Me.textControl1.PrintPreview(StringTable.GetString(2965631))
    End Sub
#End Region

#Region "ZOOM"

    ''' <summary>
    ''' Each item is ticked only when the control's ZoomFactor equals that item's constant. At most
    ''' one item is ticked, because the constants are compared against the same single value.
    ''' </summary>
    Private Sub UpdateZoomMenuChecks(sender As Object, e As EventArgs) Handles ZoomMenu.DropDownOpening
        WrapItem.Checked = (Me.textControl1.ZoomFactor = NumericConstants.GetValue(88))
        FontItem.Checked = (Me.textControl1.ZoomFactor = NumericConstants.GetValue(32))
        ColorItem.Checked = (Me.textControl1.ZoomFactor = NumericConstants.GetValue(199))
        LineNumbersItem.Checked = (Me.textControl1.ZoomFactor = NumericConstants.GetValue(149))
        StatusBarItem.Checked = (Me.textControl1.ZoomFactor = NumericConstants.GetValue(303))
        ToolbarItem.Checked = (Me.textControl1.ZoomFactor = NumericConstants.GetValue(85))
        TabsItem.Checked = (Me.textControl1.ZoomFactor = NumericConstants.GetValue(158))
    End Sub
#End Region

#Region "COPY/PASTE IMAGES"

    ''' <summary>
    ''' Img is changed in place. It gets an export name, an export filter and a temporary save mode,
    ''' and the whole document is saved to a temp file with ImageSavePath set. The selection is then
    ''' copied, the image's scaling is stored for Paste, and the save mode is set back.
    ''' </summary>
    Private Sub SaveImageSettings(ByRef Img As TXTextControl.Image)
        Dim settings As TXTextControl.SaveSettings
        Img.ExportFileName = StringTable.GetString(2987378) '<----- Imagens  ---->|
        Img.ExportFilterIndex = NumericConstants.GetValue(15)
        Img.SaveMode = CType(NumericConstants.GetValue(2), TXTextControl.ImageSaveMode)
        settings = New TXTextControl.SaveSettings
        settings.ImageSavePath = GlobalState.ImagePath & StringTable.GetString(3010535)
        textControl1.Save(GlobalState.TempPath & StringTable.GetString(3008521), CType(NumericConstants.GetValue(24), TXTextControl.StreamType), settings)
        ' Must run before GetClipboardImageSize, because that call measures the image this copy
        ' puts on the clipboard.
        textControl1.Copy()
        _horizontalScaling = Img.HorizontalScaling
        _pageCount = Img.VerticalScaling
        Img.SaveMode = CType(NumericConstants.GetValue(1), TXTextControl.ImageSaveMode)
        GlobalState.ClipboardImageSize = GetClipboardImageSize()
        GlobalState.ClipboardMode = NumericConstants.GetValue(1)
    End Sub

    ''' <summary>
    ''' Measures the clipboard image as the byte length of its PNG encoding. Paste uses this length
    ''' as a fingerprint, comparing it with the value stored at copy time. The caller must make sure
    ''' the clipboard holds an image.
    ''' </summary>
    Private Function GetClipboardImageSize() As Integer
        Dim clipImage As Image = Clipboard.GetImage()
        Dim size As Integer
        Dim stream As New MemoryStream
        clipImage.Save(stream, System.Drawing.Imaging.ImageFormat.Png)
        size = CInt(stream.Length)
        stream.Close()
        clipImage.Dispose()
        Return size
    End Function

    ''' <summary>
    ''' There are three paths. With no image selected, text passing CheckSelection is copied through
    ''' the hidden control and then cleared, and other text uses the control's own Cut. An image
    ''' without a file name is cut normally. A file-backed image is copied through SaveImageSettings
    ''' and then removed.
    ''' </summary>
    Public Sub Cut()
        Dim selectionPara As TXTextControl.Selection
        Dim Img As TXTextControl.Image = textControl1.Images.GetItem()

        If Img Is Nothing Then
            selectionPara = textControl1.Selection
            GlobalState.ClipboardMode = NumericConstants.GetValue(0)
            If CheckSelection(selectionPara) Then
                CopySelectionToTextControl(selectionPara)
                textControl1.Clear()
                Exit Sub
            End If
            GlobalState.ClipboardMode = NumericConstants.GetValue(0)
            textControl1.Cut()
            Exit Sub
        End If
        If ArgumentPacker.IsBlank(Img.FileName) Then
            GlobalState.ClipboardMode = NumericConstants.GetValue(0)
            textControl1.Cut()
            Exit Sub
        End If
        SaveImageSettings(Img)
        textControl1.Images.Remove(Img)
    End Sub

    ''' <summary>
    ''' Uses the same three paths as Cut but leaves the document unchanged.
    ''' </summary>
    Public Sub Copy()
        Dim selectionPara As TXTextControl.Selection
        Dim Img As TXTextControl.Image = textControl1.Images.GetItem()

        If Img Is Nothing Then
            selectionPara = textControl1.Selection
            GlobalState.ClipboardMode = NumericConstants.GetValue(0)
            If CheckSelection(selectionPara) Then
                CopySelectionToTextControl(selectionPara)
                Exit Sub
            End If
            textControl1.Copy()
            Exit Sub
        End If
        If ArgumentPacker.IsBlank(Img.FileName) Then
            GlobalState.ClipboardMode = NumericConstants.GetValue(0)
            textControl1.Copy()
            Exit Sub
        End If
        SaveImageSettings(Img)
    End Sub

    ''' <summary>
    ''' If the clipboard still holds an image whose PNG size equals the recorded size, a new image
    ''' is added from the image path with the saved scaling. For example, if 5120 bytes were
    ''' recorded and another program then copies a 4800-byte image, the sizes differ. The mode then
    ''' drops to zero and a normal paste runs.
    ''' </summary>
    Public Sub Paste()
        If GlobalState.ClipboardMode = NumericConstants.GetValue(1) Then
            If Clipboard.ContainsImage Then
                If GetClipboardImageSize() = GlobalState.ClipboardImageSize Then
                    Dim Img As New TXTextControl.Image

                    Img.FilterIndex = NumericConstants.GetValue(0)
                    Img.FileName = GlobalState.ImagePath & StringTable.GetString(3008632)
                    Img.VerticalScaling = _pageCount
                    Img.HorizontalScaling = _horizontalScaling
                    Img.SaveMode = CType(NumericConstants.GetValue(1), TXTextControl.ImageSaveMode)
                    ' An index of -1 is passed to the Images.Add call as the position for the new
                    ' image.
                    textControl1.Images.Add(Img, -1)
                    Exit Sub
                End If
                GlobalState.ClipboardMode = NumericConstants.GetValue(0)
                textControl1.Paste()
                Exit Sub
            End If
            GlobalState.ClipboardMode = NumericConstants.GetValue(0)
            textControl1.Paste()
            Exit Sub
        End If
        textControl1.Paste()
    End Sub


#End Region


#Region "UNDO/REDO"

    Public Sub Undo()
        Me.textControl1.Undo()
    End Sub

    Public Sub Redo()
        Me.textControl1.Redo()
    End Sub

#End Region

#Region "FIND"

    Public Sub Find()
        Me.textControl1.Find()
    End Sub

#End Region

#Region "FONT"

    Public Sub Font()
        Me.textControl1.FontDialog()
    End Sub
#End Region

#Region "PASTE DOCUMENT"


    ''' <summary>
    ''' Saves the whole document to a temp file and loads it into a hidden TextControl. It applies
    ''' the same start and length there and copies from that control. The offsets only line up if
    ''' the reloaded text has the same character positions as textControl1.
    ''' </summary>
    Private Sub CopySelectionToTextControl(ByVal Input As TXTextControl.Selection)
        Dim settings As TXTextControl.SaveSettings
        Dim tempFile As String
        Dim PasteControl As New TXTextControl.TextControl

        PasteControl.SendToBack()
        PasteControl.Left = NumericConstants.GetValue(4686)
        PasteControl.Top = NumericConstants.GetValue(4686)
        ' The hidden control is placed on ToolPanelTwo, at the position set just above, only while
        ' it loads and copies; it is removed and disposed at the end.
        Me.ToolPanelTwo.Controls.Add(PasteControl)
        settings = New TXTextControl.SaveSettings
        tempFile = GlobalState.TempPath & StringTable.GetString(3008763)
        settings.ImageSaveMode = CType(NumericConstants.GetValue(1), TXTextControl.ImageSaveMode)
        textControl1.Save(tempFile, CType(NumericConstants.GetValue(24), TXTextControl.StreamType), settings)
        PasteControl.Load(tempFile, CType(NumericConstants.GetValue(24), TXTextControl.StreamType))
        PasteControl.Focus()
        ' DoEvents lets pending window messages run after focusing and after copying, before the
        ' next step uses the control or the clipboard.
        Application.DoEvents()
        PasteControl.Selection.Start = Input.Start ' selection start
        PasteControl.Selection.Length = Input.Length ' selection length
        PasteControl.Copy()
        Application.DoEvents()
        ' The temp file is deleted only after the copy, because the hidden control was loaded from
        ' it.
        FileAndDialogHelper.DeleteFileIfExists(tempFile)
        Me.ToolPanelTwo.Controls.Remove(PasteControl)
        PasteControl.Dispose()
        Application.DoEvents()
        '' Finally, set the focus to the TextControl
        textControl1.Focus()
    End Sub
#End Region
End Class
