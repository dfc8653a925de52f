Partial Module ReportModels

    Partial Public Structure OptionSet
        ''' <summary>First line of the expiry notice (ExpiryStatus.FormatExpiryMessage); Separator holds the second.</summary>
        Dim atdo As String
        ''' <summary>Days left, as shown in the expiry notice.</summary>
        Dim atdy As Integer
        ''' <summary>When set, the notes box receives no tagged progress text (RichTextFormatter).</summary>
        Dim QuietMode As Boolean
        ''' <summary>When set, no start-up screen is shown after the main window opens.</summary>
        Dim SkipStartupScreens As Boolean
        ''' <summary>Which start-up screen the main window shows (0 start page; the tips take the codes PASSFrm tests).</summary>
        Dim StartupScreen As Integer
        ''' <summary>When set, the input panel lines its buttons up (PanelFrm).</summary>
        Dim AlignButtons As Boolean
    End Structure

End Module
