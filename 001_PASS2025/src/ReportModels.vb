''' <summary>
''' Declares the plain data structures that report code fills in. A four-level outline tree runs
''' from GroupHolder through GroupEntry and SubGroupEntry down to LabelEntry, and each level holds a
''' count plus an array of the next level. Beside the tree sit flat records for report items,
''' matrices, kappa parameters, level ranges and display options. The Allocate methods are the only
''' code here: each stores the requested count and then resizes its array, so a level must be
''' allocated before its elements are written. These are value types whose arrays are references, so
''' copying an entry shares its child array rather than duplicating it.
''' </summary>
Module ReportModels

    Public Structure GroupHolder
        Dim GroupCount As Integer
        Dim Group() As GroupEntry
        ''' <summary>
        ''' ReDim takes an upper bound, not a length, so slots 0 through count exist.
        ''' AllocateGroups(3) gives four elements while GroupCount stays 3. ReDim without Preserve
        ''' discards any groups already stored.
        ''' </summary>
        Sub AllocateGroups(ByVal count As Integer)
            GroupCount = count
            ReDim Group(count)
        End Sub
    End Structure

    Public Structure GroupEntry
        Dim Kind As PASS_2025.Enums._OutLineTop
        Dim Title As String
        Dim Subtitle As String
        Dim ItemCount As Integer
        Dim Items() As SubGroupEntry
        Dim IsVisible As Boolean
        ''' <summary>
        ''' Items follows the same sizing rule as AllocateGroups: it gets indices 0 to count, one
        ''' more than ItemCount, and earlier items are dropped.
        ''' </summary>
        Sub AllocateItems(ByVal count As Integer)
            ItemCount = count
            ReDim Items(count)
        End Sub
    End Structure

    Public Structure SubGroupEntry
        Dim Name As String
        Dim Description As String
        Dim LabelCount As Integer
        Dim Labels() As LabelEntry
        Dim IsExpanded As Boolean
        ''' <summary>
        ''' Labels is rebuilt with upper bound count, so a count of 2 yields three LabelEntry slots
        ''' while LabelCount holds 2, and any existing labels are lost.
        ''' </summary>
        Sub AllocateSubItems(ByVal count As Integer)
            LabelCount = count
            ReDim Labels(count)
        End Sub
    End Structure

    Public Structure ParamSet
        Dim Kappa As Double
        Dim NumCategories As Integer
        Dim ObservedAgreement As Double
        Dim ChanceAgreement As Double
        Dim KappaStdError As Double
        Dim KappaNullStdError As Double
    End Structure

    Public Structure Matrix2D
        Dim Rows As Integer
        Dim Columns As Integer
        Dim X(,) As Double
    End Structure

    Public Structure ReportItem
        Dim Index As Integer
        Dim Name As String
        Dim Kind As Integer
        Dim Image As Bitmap
        Dim Thumbnail As Bitmap
        Dim Title As String
        Dim Suffix As String
        Dim Format As String
        Dim Prefix As String
        Dim Caption As String
        Dim Top As Integer
        Dim Left As Integer
        Dim Right As Integer
        Dim Footer As String
        Dim RowCount As Integer
        Dim ColumnCount As Integer
        Dim PrimaryShape As PASS_2025.Enums.EstimateMethod
        Dim SecondaryShape As PASS_2025.Enums.EstimateMethod
        Dim TertiaryShape As PASS_2025.Enums.EstimateMethod
        Dim Width As Integer
        Dim Note As String
        Dim MinValue As Double
        Dim MaxValue As Double
    End Structure

    Public Structure LabelEntry
        Dim Key As String
        Dim Text As String
        Dim Enabled As Boolean
    End Structure

    Public Structure LevelSpec
        Dim Start As Integer
        Dim [End] As Integer
        Dim Count As Integer
        Dim Levels() As Integer
        Dim LevelLabel As String
    End Structure

    Public Structure LineSet
        Dim Lines() As String
    End Structure

    Public Structure OptionSet
        Dim IsActive As Boolean
        Dim Precision As Integer
        Dim Items() As String
        Dim Header As String
        Dim Caption As String
        Dim Weight As Double
        Dim IsLocked As Boolean
        Dim IsHidden As Boolean
        Dim Order As Integer
        Dim Tooltip As String
        Dim Title As String
        Dim Separator As String
        Dim Template As String
        Dim Scale As Double
        Dim Prefix As String
        Dim Suffix As String
        Dim Margin As Integer
        Dim InnerPadding As Integer
        Dim Scale2 As Double
        Dim Offset2 As Double
        Dim Mode As Integer
        Dim IsEnabled As Boolean
        Dim IsVisible As Boolean
        Dim IsDefault As Boolean
        Dim Status As UpdateHelper.StatusInfo
    End Structure

End Module
