' Presents a maintenance form for the help system where each of three buttons starts one routine:
' showing a help document, rebuilding the table of contents, or rewriting the working index. The
' index rewrite only runs after the user confirms it. The result dialogs take their captions and
' texts from the private message fields. ShowIfEnabled shows the form modally only when
' GlobalState reports the full version.
Imports GALVITRO2
Public Class HelpSystemUpdaterFrm

    ''' <summary>
    ''' Numbering starts at 1 and later members count up from it, so Introduction is 2, Plots 22 and
    ''' References 23; no member has the value 0.
    ''' </summary>
    Private Enum HelpTopic

        Overview = 1
        Introduction
        Installation
        Configuration
        Registration
        Login
        Dashboard
        Reports
        Charts
        Tables
        Exports
        ''' <summary>
        ''' Bracketed because Imports is a Visual Basic keyword.
        ''' </summary>
        [Imports]
        Backups
        Updates
        Licensing
        Security
        Users
        Groups
        Permissions
        Logs
        Diagnostics
        Plots

        References

    End Enum

    ''' <summary>
    ''' Caption and text strings for the result dialogs; some start as empty strings and the rest
    ''' stay Nothing until assigned.
    ''' </summary>
    Private msg_caption_index_update_error As String
    Private msg_error_index_update As String
    Private msg_caption_index_update_success As String
    Private msg_success_index_update As String
    Private msg_success_loaded_index As String
    Private msg_set_initial_message As String
    Private msg_error_stopped_loading_help_index As String
    Private msg_success_help_index_loaded As String
    Private msg_error_index As String = ""
    Private msg_success_help_system_update As String = ""
    Private msg_error_Help_zip_update As String = ""
    Private msg_error_help_file_does_not_exist As String = ""
    Private msg_error_searching_helpsystem As String = ""
    Private msg_error_while_updating_toc As String = ""
    Private msg_error_converting_help_docs As String
    Private msg_error_ToC_processing As String = ""
    Private msg_error_list_topics As String = ""
    Private msg_error_updating_table_of_contents_canceled As String = ""
    Private msg_success_updating_helpsystem As String = ""
    Private msg_success_ToC_processing As String
    Private msg_success_updated_toc_attributes As String
    Private msg_success_move_upfolder As String
    Private msg_success_move_uplevel As String
    Private msg_success_updated_table_of_contents As String
    Private msg_success_help_zip_updated As String
    Private msg_success_created_zip As String
    Private msg_success_converting_help_docs As String
    Private msg_success_extracting_html_docs As String
    Private msg_success_searching_helpsystem As String
    Private msg_other_1 As String
    Private msg_other_2 As String
    Private msg_other_3 As String

    Public Sub New()
        InitializeComponent()
        ' Load and the Help and Close clicks are wired here with AddHandler, while the three
        ' action buttons use Handles clauses.
        AddHandler Me.Load, AddressOf HelpSystemUpdaterFrm_Load
        AddHandler HelpButton.Click, AddressOf HelpButton_Click
        AddHandler CloseButton.Click, AddressOf CloseButton_Click
    End Sub


    Private Sub SecondButton_Click(sender As Object, e As EventArgs) Handles SecondButton.Click
        UpdateTableOfContents()
    End Sub

    Private Sub FirstButton_Click(sender As Object, e As EventArgs) Handles FirstButton.Click
        ShowHelpSystemDocument()
    End Sub

    Private Sub ThirdButton_Click(sender As Object, e As EventArgs) Handles ThirdButton.Click
        ' The two resource strings are joined into one prompt; only a Yes answer runs the index
        ' update, and No changes nothing.
        If MessageBoxHelper.ShowMessageWithIcon(My.Resources.msg_help_system_update1 + My.Resources.msg_help_system_update3, _
                                 My.Resources.msg_is_proceed, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            UpdateWorkingIndex()

        End If


    End Sub

#Region " Help Maintenance Methods "

    ''' <summary>
    ''' Shows the error caption and text with an error icon and a single OK button.
    ''' </summary>
    Public Sub DisplayIndexError()
        MessageBoxHelper.ShowMessageWithIcon(msg_caption_index_update_error, msg_error_index_update, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    Public Sub DisplayIndexSuccess()
        MessageBoxHelper.ShowMessageWithIcon(msg_caption_index_update_success, msg_success_index_update, MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub
#End Region

    Friend Sub ShowIfEnabled()
        ' ShowDialog does not dispose the form when it closes, so Dispose follows once the modal
        ' loop returns. If the check fails, nothing is shown and the form is not disposed here.
        If GlobalState.IsFullVersion Then
            Me.ShowDialog()
            Me.Dispose()
        End If
    End Sub

End Class
