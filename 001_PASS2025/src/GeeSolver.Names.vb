''' <summary>
''' The messages and search widths GeeSolver uses without a qualifier. They are the ones its
''' twin GeePowerCalculator writes at the same places: the column checks of
''' LoadAndCheckAltData, the range check of GetDataValues, the group check of TrialNumber and the
''' bracket widths of the group-size search.
''' </summary>
Partial Module GeeSolver

    ''' <summary>The first column could not be read from the worksheet.</summary>
    Private ReadOnly Property MsgBox101() As String
        Get
            Return StringTable.GetString(1963917)
        End Get
    End Property

    ''' <summary>The second column could not be read from the worksheet.</summary>
    Private ReadOnly Property MsgBox102() As String
        Get
            Return StringTable.GetString(1963998)
        End Get
    End Property

    ''' <summary>The two columns have different lengths.</summary>
    Private ReadOnly Property MsgBox103() As String
        Get
            Return StringTable.GetString(1962627)
        End Get
    End Property

    ''' <summary>The first column is empty.</summary>
    Private ReadOnly Property MsgBox104A() As String
        Get
            Return StringTable.GetString(1952070)
        End Get
    End Property

    ''' <summary>The second column is empty.</summary>
    Private ReadOnly Property MsgBox104B() As String
        Get
            Return StringTable.GetString(1952279)
        End Get
    End Property

    ''' <summary>A value lies outside 0 to 1.</summary>
    Private ReadOnly Property MsgBox108() As String
        Get
            Return StringTable.GetString(1963745)
        End Get
    End Property

    ''' <summary>Fewer than two groups.</summary>
    Private ReadOnly Property MsgBox181() As String
        Get
            Return StringTable.GetString(1954364)
        End Get
    End Property

    ''' <summary>Above this bracket width the next trial lies at the first fraction.</summary>
    Private ReadOnly Property MedMax() As Double
        Get
            Return ConstantTable2.ConstantKeyValue(42)
        End Get
    End Property

    ''' <summary>Above this width (and up to MedMax) the second fraction is used.</summary>
    Private ReadOnly Property SmallMax() As Double
        Get
            Return ConstantTable2.ConstantKeyValue(44)
        End Get
    End Property

    ''' <summary>Above this width (and up to SmallMax) the third fraction; below it, the midpoint.</summary>
    Private ReadOnly Property VSmallMax() As Double
        Get
            Return ConstantTable2.ConstantKeyValue(46)
        End Get
    End Property

End Module
