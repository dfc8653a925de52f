Partial Module Main

    Structure ScreenResolutionType
        Public ProgrammedDPIx As Single
        Public ProgrammedDPIy As Single
        Public CurrentDPIx As Single
        Public CurrentDPIy As Single
        Public DPIxRatio As Single
        Public DPIyRatio As Single
        Public ScaleFactorX As Double    'Minimum of DPIX and DPIY ratios
        Public ScaleFactorY As Double    'Minimum of DPIX and DPIY ratios
        Public NeedsDPIScaling As Boolean
        Public Zoom As Single                       'Current zoom percent
        Public ScaleFactorXZoom As Double    'Zoom percent for form
        Public ScaleFactorYZoom As Double    'Zoom percent for form
    End Structure

    <Serializable>
    Structure Brush0Type    '2012
        Public Angle As Single
        Public AngleLast As Single
        Public Bounds As RectangleF
        Public BrushType As Integer
        Public Color() As Color
        Public IsColorBar As Boolean
        Public SolidColor As Color
        Public SolidTransparency As Integer
        'For gradient brushes (added 2012)
        Public GradientType As Integer
        Public Center As PointF
        Public CenterXLast, CenterYLast, CenterAngle As Single
        'for gradient brushes
        Public Nodes As Integer
        Public N As Integer
        Public Position() As Single
        Public GradientTransparency As Integer
        'used to screen capture
        Public Brush As Brush
        Public X() As Single
        Public Y() As Single
        Public ZeroShift, XShift, YShift As Single
    End Structure

    Friend Const Glo1 As Double = 1.0

    ''' <summary>
    ''' A doubled quote inside a literal stands for one quote character, so this constant is a
    ''' single double-quote.
    ''' </summary>
    Friend Const DoubleQuote As String = """"

    Friend GloPDFPath As String      'written over by renlevo import PDF path
    ''' <summary>
    ''' InitializeApp sets the index, help and PDF paths from the program's own folder.
    ''' </summary>
    Friend GloIndexPath As String
    Friend GloHelpPath As String
    Friend GloMyAppDataPath As String

    Friend GloCurrentUser As String
    ''' <summary>
    ''' Both ini paths sit under GloSettingsPath and are chosen by IniFileType in GetIniString and
    ''' WriteIniString.
    ''' </summary>
    Friend GloOptionsIniFile As String
    Friend GloWindowIniFile As String

    Friend GloErrMsg As String
    Friend GloErrMsgTitle As String
    ''' <summary>
    ''' Stays False unless the command line is non-empty; a "Close" request is ignored while it is
    ''' False.
    ''' </summary>
    Friend GloStartedFromRENLEVO As Boolean
    Friend IFlag As Integer

    ''' <summary>
    ''' InitializeApp sets this to 1000.
    ''' </summary>
    Friend GloNumPDF As Integer        '1000 maximum pages in chapter

    Friend GloSplitterDistance As Integer

    Friend GloIsMaximized As Boolean
    Friend GloWindowLocation As Rectangle

    '_____________________REGISTRY VARIABLES________________________
    Friend GloSettingsPath As String         'AppDataFolder:Pass 2023
    ''' <summary>
    ''' Relative path, opened under HKEY_CURRENT_USER or HKEY_LOCAL_MACHINE depending on the KType
    ''' passed to GetRegString.
    ''' </summary>
    Friend GloRegistryPath As String         'Pass 2023 folders location
    Friend GloRegistryKey As String          'Registry key for the regkey.
    '_____________________WindowsAppScaling Variables________________

    Friend GloScreenResolution As ScreenResolutionType

    'Needed when program ends from other Help structure
    Friend GloMessage As String = ""

End Module
