''' <summary>
''' Enumerations used across the program. The code casts integer-table values to these types and
''' also writes the members by name, so each member's value follows the table where a cast and a
''' named use meet; the other members are numbered in the order the code first uses them.
''' LayoutBuilder5 and ToolbarBuilder2 write plain numbers instead of table values, so members named
''' only there exist but take no value from those files: they follow the other members.
''' </summary>
Public Module Enums

    ' Nothing in the code fixes these values: they are numbered in the order of first use. The table
    ' values cast to this type (0, 1, 3, 4, 5, 42, 49) are never compared with a member, so they fix no
    ' name. Members from ActionButtonLarge onwards occur only in
    ' LayoutBuilder5 or ToolbarBuilder2.
    Public Enum _ButtonType
        Check = 0
        Command = 1
        Toggle = 2
        SuperButton = 3
        CommandButton = 4
        ToggleButton = 5
        Selection_List_Box = 6
        Report_View = 7
        Word_Document = 8
        dtbk = 9
        menu = 10
        usbk = 11
        Normal = 12
        ActionButtonLarge = 13
        ToolBarBase = 14
        RadioButton = 15
        CheckBox = 16
        Browse = 17
        Popup = 18
        Display = 19
        Options = 20
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use. The table
    ' values cast to this type are never compared with a member, so they fix no name. Members from Teacher
    ' onwards occur only in LayoutBuilder5 or ToolbarBuilder2.
    Public Enum _RangeType
        Alpha = 0
        Power = 1
        Count = 2
        Proportion = 3
        Repeat = 4
        Ratio = 5
        Rate = 6
        Total = 7
        Mean = 8
        Percent = 9
        Size = 10
        Factor = 11
        Sample = 12
        Positive = 13
        Value = 14
        Difference = 15
        Correlation = 16
        Code = 17
        Name = 18
        Financial = 19
        Accounting = 20
        AccountingValue = 21
        Velue = 22
        Period = 23
        ShortInt = 24
        [Double] = 25
        Reserve = 26
        Account = 27
        Item_Identifier = 28
        Number_Line = 29
        Combo_Box = 30
        Category = 31
        Text_Box = 32
        List_Box = 33
        Numeric_Box = 34
        Check_Box = 35
        daty = 36
        datr = 37
        ckre = 38
        namo = 39
        nazh = 40
        Teacher = 41
        StudentVb = 42
        ScheduleSimple = 43
        GradeInfo = 44
        TestInfo = 45
        EnteredValueShort = 46
        TestList = 47
        Message = 48
        Distributions2 = 49
        Studies = 50
        Parameters = 51
        ResultsFiles1 = 52
        TextReportNames = 53
        Statistics = 54
        Pages = 55
        ReportFiles = 56
        ScenarioFiles = 57
        ScenarioOptions = 58
        Comparisons = 59
        Baselines = 60
        ReportSections = 61
        AnalysesOptions = 62
        ChartOptions = 63
        Selections = 64
        SectionGroups = 65
        GraphOptions = 66
    End Enum

    ' Positive, Negative and TwoSided are the table values the code casts (1, 2 and 3): the direction
    ' set from the sign of P1 - P0, else two-sided. The others follow in the order of first use.
    Public Enum _AltHypo
        OneSidedRight = 4
        OneSidedLeft = 5
        Less = 6
        Positive = 1
        Negative = 2
        TwoSided = 3
        Undefined = 7
        ApproxSLT = 8
        ApproxSRT = 9
        ExactTwo = 10
        Upper = 11
        Lower = 12
        OneSided = 13
    End Enum

    ' PowerBeta and Binamial are the Select Case labels 1 and 2 that the table-driven copy of the same
    ' code uses. The others follow in the order of first use.
    Public Enum _AltHypo2
        PowerBeta = 1
        Binamial = 2
        Poisson = 3
        _OneSided = 4
        _TwoSided = 5
        OneTail1 = 6
        OneTail2 = 7
        TwoTail = 8
        DeltaOnlyTwoSidedNoMaxAlpha = 9
        fDeltaEquiv2Tailed = 10
        DeltaOR2Tailed = 11
        Proportion_TOST = 12
        OneMeanGtD = 13
        OneMeanLtD = 14
        OneSided = 15
        TwoSided = 16
    End Enum

    ' Up, TwoSided, Down, Equivalence and UpAndDown are the table values (1, 2, 3, 4, 5) the
    ' table-driven copies cast where the named code sets them; Upper and Lower share the values of Up
    ' and Down, because the search loops stop on Down where the table-driven copy stops on 3. The others
    ' follow in the order of first use.
    Public Enum _AltHypoDirection2
        NotSet = 6
        TwoSided = 2
        Up = 1
        Down = 3
        Equivalence = 4
        UpAndDown = 5
        _Left = 7
        _Right = 8
        _Mixed = 9
        _TwoSided = 10
        Lower = 3
        Upper = 1
        Range = 11
        Less = 12
        Greater = 13
        Mixed = 14
        Either = 15
        OneTailD = 16
        OneTailU = 17
        Both = 18
        TwoTail = 19
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _AltHypoDirection3
        Positive = 0
        Shift = 1
        Larger = 2
        AltIsLT = 3
        OneTail = 4
        ThetaLessThanFixed = 5
        ThetaGreaterThanFixed = 6
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use. The only
    ' cast, of table value 0, meets no named use.
    Public Enum _UseRType
        N2 = 0
        R = 1
        PercN1 = 2
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use. The table
    ' values cast to this type (1, 3, 4, 6, 7) are never compared with a member, so they fix no name.
    ' Members from CalendarPeriodEndings onwards occur only in LayoutBuilder5
    ' or ToolbarBuilder2.
    Public Enum _ToolButton
        Reset = 0
        btm8 = 1
        CalendarPeriodEndings = 2
        MessageSecret = 3
        UpArrow = 4
        Help = 5
        Info = 6
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _Allocation
        RatioNT2 = 0
        RatioN1orN2 = 1
        FixedN1orN2 = 2
        FlexibleN1orN2 = 3
    End Enum

    ' The code only casts the table values 0 and 1 to this type: No and Yes. The others follow in the
    ' order of first use.
    Public Enum _YesNo
        No = 0
        Yes = 1
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _ParmType
        Prop = 0
        Diff = 1
        Ratio = 2
        [OR] = 3
        Binomial = 4
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _ParmType3
        Mu1 = 0
        Delta = 1
    End Enum

    ' The code uses this type only for fields, parameters and casts, never a member by name; NotSet = 0
    ' is the default value.
    Public Enum EstimateMethod
        NotSet = 0
    End Enum

    ' Zero is the table value 0 that the other copies of the same call cast. The others follow in the
    ' order of first use.
    Public Enum _Precision
        [Double] = 1
        Auto = 2
        Zero = 0
        Normal = 3
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _Search
        Decrease = 0
        Increase = 1
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _OutLineTop
        AllProcedures = 0
        Search = 1
        Favorites = 2
        Recent = 3
        AllProcs = 4
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _SampleSizeType
        N1andN2 = 0
        N1andR = 1
        NandPercent = 2
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _PlotDataInputType
        TwoSample = 0
        TwoSampleOld = 1
        CategoricalGroups = 2
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _TestType2
        Variance = 0
        StdDev = 1
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _L2Type2
        RR = 0
        L2 = 1
    End Enum

    ' The code uses this type only for fields, parameters and casts, never a member by name; NotSet = 0
    ' is the default value.
    Public Enum _SymbolShapes
        NotSet = 0
    End Enum

    ' The code uses this type only for fields, parameters and casts, never a member by name; NotSet = 0
    ' is the default value.
    Public Enum _LRType
        NotSet = 0
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _Justification
        Center = 0
    End Enum

    ' The code uses this type only for fields, parameters and casts, never a member by name; NotSet = 0
    ' is the default value.
    Public Enum _FormType
        NotSet = 0
    End Enum

    ' Nothing in the code fixes these values: they are numbered in the order of first use.
    Public Enum _LineDirection
        NotSpecified = 0
    End Enum

    ' The code uses this type only for fields, parameters and casts, never a member by name; NotSet = 0
    ' is the default value.
    Public Enum _ParmEntryType
        NotSet = 0
    End Enum

    ' The code uses this type only for fields, parameters and casts, never a member by name; NotSet = 0
    ' is the default value.
    Public Enum _SimDist
        NotSet = 0
    End Enum
End Module
