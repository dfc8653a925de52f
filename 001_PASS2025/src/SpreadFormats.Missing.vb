Partial Friend Module SpreadFormats

    ' The worksheets switch the mark around their active cell as they gain and lose the focus:
    ' a strong frame while the grid has the focus, a pale thin one while it has not. The form
    ' files name the two marks in their own words; every name below returns one of the two.
    Private ReadOnly strongFocusMark As FarPoint.Win.Spread.IFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer(2)
    Private ReadOnly paleFocusMark As FarPoint.Win.Spread.IFocusIndicatorRenderer = New FarPoint.Win.Spread.SolidFocusIndicatorRenderer(Color.FromArgb(199, 199, 199), 1)

    ''' <summary>The mark of a grid that has the focus.</summary>
    Public ReadOnly Property FocusedRenderer As FarPoint.Win.Spread.IFocusIndicatorRenderer
        Get
            Return strongFocusMark
        End Get
    End Property

    Public ReadOnly Property FocusIndicatorRenderer As FarPoint.Win.Spread.IFocusIndicatorRenderer
        Get
            Return strongFocusMark
        End Get
    End Property

    Public ReadOnly Property MyFocusIndicatorRenderer As FarPoint.Win.Spread.IFocusIndicatorRenderer
        Get
            Return strongFocusMark
        End Get
    End Property

    Public ReadOnly Property ActiveCellhighLightRenderer As FarPoint.Win.Spread.IFocusIndicatorRenderer
        Get
            Return strongFocusMark
        End Get
    End Property

    ''' <summary>The mark of a grid that does not have the focus.</summary>
    Public ReadOnly Property UnfocusedRenderer As FarPoint.Win.Spread.IFocusIndicatorRenderer
        Get
            Return paleFocusMark
        End Get
    End Property

    Public ReadOnly Property LostFocusRenderer As FarPoint.Win.Spread.IFocusIndicatorRenderer
        Get
            Return paleFocusMark
        End Get
    End Property

    Public ReadOnly Property FocusIndicatorRendererPale As FarPoint.Win.Spread.IFocusIndicatorRenderer
        Get
            Return paleFocusMark
        End Get
    End Property

    Public ReadOnly Property MyDashRenderer As FarPoint.Win.Spread.IFocusIndicatorRenderer
        Get
            Return paleFocusMark
        End Get
    End Property

    ''' <summary>
    ''' The quote character that DelimitedTextParser.parse_dodecode strips from cell text
    ''' ("removing quotes", as its comment says).
    ''' </summary>
    Public ReadOnly achk As String = ControlChars.Quote

End Module
