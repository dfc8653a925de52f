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

    Partial Public Structure ParamSet
        ' KappaStatistics reaches the numbered fields by their original names, which follow the declaration after
        ' Kappa: atbd is Count (the number of categories), atbe the observed agreement (Lower), atbf the chance
        ' agreement (Upper), atbg the standard error of Kappa (Delta) and atbh its standard error under the null
        ' hypothesis (Ratio).
        Public Property atbd As Integer
            Get
                Return Count
            End Get
            Set(value As Integer)
                Count = value
            End Set
        End Property

        Public Property atbe As Double
            Get
                Return Lower
            End Get
            Set(value As Double)
                Lower = value
            End Set
        End Property

        Public Property atbf As Double
            Get
                Return Upper
            End Get
            Set(value As Double)
                Upper = value
            End Set
        End Property

        Public Property atbg As Double
            Get
                Return Delta
            End Get
            Set(value As Double)
                Delta = value
            End Set
        End Property

        Public Property atbh As Double
            Get
                Return Ratio
            End Get
            Set(value As Double)
                Ratio = value
            End Set
        End Property

    End Structure

End Module
