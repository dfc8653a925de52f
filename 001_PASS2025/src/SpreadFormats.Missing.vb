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
    Public ReadOnly QuoteMark As String = ControlChars.Quote

    ''' <summary>
    ''' The conditional rules of a cell style under the names the colour lookup
    ''' (SpreadSheetHelpers.FindNamedColor) reads: Entries are the Rules, used from index 1, and
    ''' EntryCount is the last index (0 for a style without rules).
    ''' </summary>
    Partial Public Structure RuleStyle
        Public ReadOnly Property Entries As ConditionalRule()
            Get
                Return Rules
            End Get
        End Property

        Public ReadOnly Property EntryCount As Integer
            Get
                If Rules Is Nothing Then Return 0
                Return Math.Max(0, Rules.GetUpperBound(0))
            End Get
        End Property
    End Structure

    ''' <summary>A rule's colour and its name (Text) as the colour lookup reads them.</summary>
    Partial Public Structure ConditionalRule
        Public ReadOnly Property EntryColor As Color
            Get
                Return RuleColor
            End Get
        End Property

        Public ReadOnly Property EntryName As String
            Get
                Return Text
            End Get
        End Property
    End Structure

End Module
