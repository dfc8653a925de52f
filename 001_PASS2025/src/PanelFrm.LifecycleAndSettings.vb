' Handles the lifecycle of a process panel form, along with its layout and saved settings. The
' constructor wires the macro menu items. Resize and splitter handlers re-apply the layout only
' once IsFormReady is set. Closing writes output and default settings when
' GlobalState.ClosingState is 0, then clears the global form slot. The save routines share
' Proclist, CurrentProcIndex, NumFields, ProcIdNum and tfilename. They first commit spreadsheet
' edits and copy the exported sheet text into the current Proclist entry, so the written file
' includes them.
Imports GALVITRO2

Partial Public Class PanelFrm
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.StartPosition = FormStartPosition.Manual
        ' The macro items are attached with lambdas rather than Handles clauses. Home opens the
        ' macro form for this panel and Play runs the current macro.
        AddHandler Menu_Tools_Macros_Home.Click, Sub() MacroFrm.OpenFor(Me)
        AddHandler Menu_Tools_Macros_Play.Click, Sub() MacroFrm.PlayCurrentMacro()
    End Sub

    Friend WithEvents FirstSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContentPanel4 As GALVITRO2.PanelNC
    Friend WithEvents SidePanel2 As GALVITRO2.PanelNC
    Friend WithEvents PopupButton As GALVITRO2.DropDownButtonOrangeCustomPopup
    Friend WithEvents ToolbarPanel3 As GALVITRO2.PanelNC
    Friend WithEvents NotesCheckBox As GALVITRO2.CheckBoxNC
    Public WithEvents Menu_Window_Assurance As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AssuranceButton As GALVITRO2.DropDownButtonOrange
    Public WithEvents MultiArmButton As GALVITRO2.DropDownButtonOrange
    Public WithEvents Menu_Window_MultiArm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FirstMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SecondMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThirdMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FourthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FifthMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Menu_View_AppZoom As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#End Region

    '****************************************

    Public WithEvents RecentList As New ContextMenuStrip
    Public WithEvents FavoritesList As New ContextMenuStrip
    Public WithEvents CurrentsList As New ContextMenuStrip

    Friend PanelSize As Integer = 0
    '*************************************************************************

#Region "Code"

    ''' <summary>
    ''' Holds the last accepted MainSplitContainer distance, capped at viewleftmaxposition when the
    ''' splitter moves, and re-applied on each resize.
    ''' </summary>
    Dim viewlefttopposition As Integer
    Dim viewleftmaxposition As Integer
#End Region
    ''' <summary>
    ''' Until this is True, the resize and splitter handlers do nothing, so layout changes made
    ''' during setup are not stored or clamped.
    ''' </summary>
    Friend IsFormReady As Boolean

    Friend CurrentProcIndex As Integer
    Friend Proclist() As PassStructures.PanelObjType

    Dim LastSelectedField As Integer = -1

    '***********************************************************

    Private Panel1 As New GALVITRO2.PanelNC
    Private CloseButton As New GALVITRO2.ButtonNC

    Private Sub HandleResize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Skipping the minimized state keeps the stored splitter position and field layout from
        ' being recalculated against a collapsed window.
        If Me.WindowState <> FormWindowState.Minimized Then

            If IsFormReady Then

                WindowHelpers.ApplySplitterPosition(viewlefttopposition, Me.MainSplitContainer)
                ArrangeFields()
                RichTextBox_Notes.Refresh()
                ClearLayout()

            End If

        End If
    End Sub

    Private Sub HandleFormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        If GlobalState.ClosingState = 0 Then
            PanelDataHelper.BuildOutputLine(ProcIdNum - 5000)
            SaveDefaultProcSettingsFile()
        End If

        ' The load state is reset and the global slot is disposed and set to Nothing, so other
        ' code sees this process as unloaded.
        GlobalState.ProcStates(ProcIdNum).LoadState = 0

        GlobalState.ProcForms(ProcIdNum).Dispose()
        GlobalState.ProcForms(ProcIdNum) = Nothing
        FormReferenceHelper.ReleaseReferences()
        GC.Collect()

    End Sub


    ''' <summary>
    ''' Does nothing when Settings.SkipSave is True. Exceptions are swallowed, so a failed save
    ''' cannot interrupt closing. ProdType is never assigned and is passed as 0.
    ''' </summary>
    Public Sub SaveDefaultProcSettingsFile()
        Dim ProdType As Integer
        If GlobalState.Settings.SkipSave = False Then
            Try
                If SpreadsheetForm IsNot Nothing Then
                    ' Commits pending cell edits first, so that the export from _sheetData
                    ' includes them. The text is stored in ValueArray(0) of the current entry.
                    SpreadsheetForm.CommitEdits()
                    Proclist(CurrentProcIndex).ValueArray(0) = SpreadsheetNative.BuildExportText(SpreadsheetForm._sheetData)
                End If

                tfilename = "\DefaultPSFile"
                PanelLayoutHelper.WriteProcSettingsFile(ProdType, 1, tfilename, NumFields, Proclist, ProcIdNum)

            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Unlike the default save, this ignores SkipSave and passes 0 instead of 1 as the second
    ''' argument. The name gets a ProcIdNum suffix. For example, Str(5003) yields " 5003" and Trim
    ''' removes the space, giving "TempPSFile5003".
    ''' </summary>
    Sub SaveTempProcSettingsFile()

        Dim ProdType As Integer
        Try
            If SpreadsheetForm IsNot Nothing Then
                SpreadsheetForm.CommitEdits()
                Proclist(CurrentProcIndex).ValueArray(0) = SpreadsheetNative.BuildExportText(SpreadsheetForm._sheetData)
            End If
            tfilename = GlobalState.ProcessOutputFolder & "\TempPSFile" & Trim(Str(ProcIdNum))
            PanelLayoutHelper.WriteProcSettingsFile(ProdType, 0, tfilename, NumFields, Proclist, ProcIdNum)
        Catch ex As Exception
        End Try

    End Sub


    Private Sub HandleSplitterMoved(sender As Object, e As Windows.Forms.SplitterEventArgs) Handles MainSplitContainer.SplitterMoved
        If Me.IsFormReady Then
            ' This clamps a drag past the limit. For example, with a maximum of 300, a drag to 350
            ' is reset to 300, and 300 is stored.
            If Me.MainSplitContainer.SplitterDistance > viewleftmaxposition Then
                Me.MainSplitContainer.SplitterDistance = viewleftmaxposition
            End If
            viewlefttopposition = Me.MainSplitContainer.SplitterDistance
            WindowHelpers.ApplySplitterPosition(viewlefttopposition, Me.MainSplitContainer)
        End If

    End Sub
    Private Sub HandleMainSplitterMoved(sender As Object, e As Windows.Forms.SplitterEventArgs) Handles ContentSplitter.SplitterMoved
        If Me.IsFormReady Then
            ' The check and the reset value both use 1600 passed through
            ' ScaleLength.
            If Me.ContentSplitter.SplitterDistance > LayoutMetrics.ScaleLength(1600, 0) Then
                Me.ContentSplitter.SplitterDistance = LayoutMetrics.ScaleLength(1600, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' DirectCast throws InvalidCastException if the sender is not a Panel.
    ''' </summary>
    Private Sub HandlePanelFocus(sender As Object, e As EventArgs)
        DirectCast(sender, Panel).Focus()
    End Sub

    Private Sub ClearLayout()

    End Sub

    Private Sub LoadNotes()
        ' The steps run in order: insert the tagged notes text, copy spreadsheet data into
        ' Proclist, write the process file, then rebuild the field controls from the updated
        ' Proclist.
        If GlobalState.ClosingState = 0 Then
            Dim NotesFile As String = StringTable.Lookup(3029481)
            TempID = ""
            RichTextFormatter.InsertTaggedText(RichTextBox_Notes, StringTable.Lookup(3029473))
            PanelLayoutHelper.SyncSpreadsheetData(Proclist, NumFields, SpreadsheetForm, ProcIdNum)
            PanelLayoutHelper.WriteProcFile(NotesFile, NumFields, ProcIdNum, Proclist)
            PanelLayoutHelper.BuildFieldControls(Proclist, NumFields, Me)
        End If
    End Sub

    ''' <summary>
    ''' Repeats the sync-then-write of LoadNotes, but writes to a per-process file under
    ''' ProcessOutputFolder. Nothing happens once closing has started.
    ''' </summary>
    Private Sub SaveNotesToTempFile()
        If GlobalState.ClosingState = 0 Then
            PanelLayoutHelper.SyncSpreadsheetData(Proclist, NumFields, SpreadsheetForm, ProcIdNum)
            tfilename = GlobalState.ProcessOutputFolder & StringTable.Lookup(3029558) & Trim(Str(ProcIdNum))
            PanelLayoutHelper.WriteProcFile(tfilename, NumFields, ProcIdNum, Proclist)
        End If
    End Sub

    ''' <summary>
    ''' The arrays are indexed from 1 to NumFields. A textbox takes precedence over a combobox.
    ''' Against a textbox the button height is only reduced. For example, a textbox at top 40 with
    ''' height 20 moves a 25-high button to top 39 with height 22. Against a combobox the height is
    ''' always set. A failure on one field is swallowed, and the loop continues.
    ''' </summary>
    Private Sub AlignButtonsToTextBoxes()
        If GlobalState.Options.AlignButtons Then
            For XX As Integer = 1 To NumFields
                Try
                    If Button1(XX) IsNot Nothing Then
                        If Textbox1(XX) IsNot Nothing Then
                            Button1(XX).Top = Textbox1(XX).Top - 1
                            If Button1(XX).Height > Textbox1(XX).Height Then
                                Button1(XX).Height = Textbox1(XX).Height + 2
                            End If
                        ElseIf Combobox1(XX) IsNot Nothing Then
                            Button1(XX).Top = Combobox1(XX).Top - 1
                            Button1(XX).Height = Combobox1(XX).Height + 2
                        End If
                    End If
                Catch ex As Exception
                End Try
            Next
        End If
    End Sub

    '*********************************************************************

End Class
