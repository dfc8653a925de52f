''' <summary>
''' The log window of a validation run and of the user's-guide examples run
''' (FormRegistry.AppState.ValidationForm and UserGuideForm are two instances of it). ReportHelpers
''' writes the run's lines to txtLog, moves pbProgress over the run's lines and marks the line in
''' work through HighlightRow. Nothing is logged while the window is not open.
''' </summary>
Public Class ValidationLogFrm
    Inherits Form

    Public ReadOnly txtLog As TextBox
    Public ReadOnly pbProgress As ProgressBar

    Public Sub New()
        txtLog = New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill}
        pbProgress = New ProgressBar With {.Dock = DockStyle.Bottom}
        Controls.Add(txtLog)
        Controls.Add(pbProgress)
        ClientSize = New Size(640, 480)
        StartPosition = FormStartPosition.CenterParent
    End Sub

    ''' <summary>Lines are logged only while the window is open.</summary>
    Public ReadOnly Property LoggingEnabled As Boolean
        Get
            Return Visible
        End Get
    End Property

    ''' <summary>
    ''' Marks the line in work: the progress bar moves to it (kept inside the bar's range).
    ''' </summary>
    Public Sub HighlightRow(ByVal row As Integer)
        pbProgress.Value = Math.Max(pbProgress.Minimum, Math.Min(pbProgress.Maximum, row))
    End Sub

End Class
