Partial Module ReportModels

    Partial Public Structure OptionSet
        ' The obfuscated names follow the declaration order of the fields above (atdk IsLocked,
        ' atdl IsHidden, atdm Order, ..., atdo Title, atdp Separator, ..., atdy Mode, ..., ateb
        ' IsDefault, atec Status), so each one reads and writes its field.
        ''' <summary>When set, the licence record is valid whatever its order (ExpiryStatus.GetStatusCode).</summary>
        Property atdl As Boolean
            Get
                Return IsHidden
            End Get
            Set(value As Boolean)
                IsHidden = value
            End Set
        End Property
        ''' <summary>The edition code that ArgumentPacker compares for its report layout.</summary>
        Property atdm As Integer
            Get
                Return Order
            End Get
            Set(value As Integer)
                Order = value
            End Set
        End Property
        ''' <summary>First line of the expiry notice (ExpiryStatus.FormatExpiryMessage); Separator holds the second.</summary>
        Property atdo As String
            Get
                Return Title
            End Get
            Set(value As String)
                Title = value
            End Set
        End Property
        ''' <summary>Days left, as shown in the expiry notice.</summary>
        Property atdy As Integer
            Get
                Return Mode
            End Get
            Set(value As Integer)
                Mode = value
            End Set
        End Property
        ''' <summary>When set, LicenseGate.CheckLicense consults the licence client.</summary>
        Property ateb As Boolean
            Get
                Return IsDefault
            End Get
            Set(value As Boolean)
                IsDefault = value
            End Set
        End Property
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
