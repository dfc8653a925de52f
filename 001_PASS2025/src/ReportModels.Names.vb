Partial Module ReportModels

    ' The obfuscated names of LevelSpec and LineSet follow their declaration order, as those of
    ' OptionSet do (see ReportModels.Missing.vb): atcy Start, atcz End, atda Count, atdb Levels,
    ' atdc LevelLabel, atdd Lines. The main window's procedure tables use atcy, atda and atdd.

    Partial Public Structure LevelSpec
        ''' <summary>First node of the category in the procedure tree.</summary>
        Property atcy As Integer
            Get
                Return Start
            End Get
            Set(value As Integer)
                Start = value
            End Set
        End Property
        ''' <summary>The category's default count (LoadProcTable's MagDefault).</summary>
        Property atda As Integer
            Get
                Return Count
            End Get
            Set(value As Integer)
                Count = value
            End Set
        End Property
    End Structure

    Partial Public Structure LineSet
        ''' <summary>The lines of the set (ParseAndFillItems resizes and fills it).</summary>
        Property atdd As String()
            Get
                Return Lines
            End Get
            Set(value As String())
                Lines = value
            End Set
        End Property
    End Structure

End Module
