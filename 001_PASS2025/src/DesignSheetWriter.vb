' Turns the settings of an input panel into group-sequential boundaries and a series of report
' sections written into Hes. RunDesign reads panel entries into the template look
' Looks(ConstantHashValue(0)), reads spending functions, and fills per-stage sizes and
' information. It then clones the looks into working arrays whose BoundaryEfficacySpending slot
' carries the efficacy, harm, futility or futility-harm function, lets BoundaryCalculator compute
' bounds on each array, and merges the bounds back. ComputeBoundaryTable then runs a design pass
' and a null pass, and the Write helpers emit the summary, plots and tables. The Looks array is
' shared state passed ByRef throughout, so each step depends on fields set by the steps before it.
Imports PASS_2025.ConstantTable2

Partial Module DesignSheetWriter

    ''' <summary>
    ''' Every parameter is ByRef, and most of them serve as outputs. Formats, SideCount, report
    ''' flags, OverlapCounts, PlotStages and the design and null values all reach the caller this
    ''' way. Control runs in this order: panel reading, spending setup, stage arrays and
    ''' information, the boundary search for the chosen GSDesign, the design table, an optional stop
    ''' when solving, the null table, and finally the report sections. A non-empty ErrorMessage from
    ''' spending setup or from the information-proportion parser ends the call early, leaving Looks
    ''' partly filled and no report written.
    ''' </summary>
    Private Sub RunDesign(ByRef SolveMode As Integer, ByRef TargetValue As Double, ByRef SolveType As Integer, ByRef ResultCode As Integer,
                          ByRef Mean1 As Double, ByRef Mean2 As Double, ByRef Sigma1 As Double, ByRef Sigma2 As Double,
                          ByRef Alpha As Double, ByRef N1 As Double, ByRef N2 As Double,
                          ByRef NullValue1 As Double, ByRef NullValue2 As Double, ByRef DesignValue1 As Double, ByRef DesignValue2 As Double,
                          ByRef DesignValue As Double, ByRef NullValue As Double, ByRef BoundLimit As Double, ByRef Decimals As Double,
                          ByRef Mean1Out As Double, ByRef Looks() As BoundaryCalculator.LookType, ByRef StageCount As Integer,
                          ByRef ScenarioCount As Integer, ByRef ScenarioIndex As Integer, ByRef ScenarioLast As Integer,
                          ByRef MaxIterations As Integer, ByRef SimulationSeed As Double, ByRef UseSeed As Boolean,
                          ByRef OverlapCounts() As Integer, ByRef PlotStages() As Integer, ByRef ErrorMessage As String,
                          ByRef SideCount As Integer, ByRef ReportBoundaries As Integer, ByRef ReportSpending As Integer,
                          ByRef ReportSampleSize As Integer, ByRef ReportDetails As Integer, ByRef ReportBeta As Integer,
                          ByRef Panel() As PassStructures.PanelObjType, ByRef ReportValues() As Object, ByRef PlotFlag As Integer,
                          ByRef SummaryCode As Integer, ByRef Sections() As PassStructures.SectionListType, ByRef TestType As Integer,
                          ByRef OutputOption As Integer, ByRef SampleFormat As String, ByRef StageFormat As String,
                          ByRef SpentFormat As String, ByRef NominalFormat As String, ByRef BoundFormat As String,
                          ByRef TimeFormat As String, ByRef InfoFormat As String, ByRef AlphaFormat As String,
                          ByRef PowerFormat As String, ByRef MeanFormat As String, ByRef TestAlpha As Double, ByRef TestBeta As Double,
                          ByRef PlotFiles() As String, ByRef Subjects() As BoundaryCalculator.GSSubjectType,
                          ByRef GroupSeq As BoundaryCalculator.GroupSequentialType, ByRef MeanInfo As BoundaryCalculator.GSMeanType,
                          ByRef Ruler() As PassStructures.RulerType, ByRef PanelForm As PASS_2025.PanelFrm,
                          ByRef Hes As PassStructures.HeType)

        Dim ResultA As Double, ResultB As Double
        ' TableDesign and TableNull are filled by the two ComputeBoundaryTable passes and later
        ' handed to WriteInputSummary. That method reads rows ConstantHashValue(1) to StageCount
        ' and a fixed set of columns from them.
        Dim TableDesign(,) As Object, TableNull(,) As Object
        ' ExtraA and ExtraB belong to the design pass, and ExtraC and ExtraD to the null pass.
        ' WriteInputSummary prints the pair it receives in its footer when OutputOption is not
        ' ConstantHashValue(1).
        Dim ExtraA As Double, ExtraB As Double, ExtraC As Double, ExtraD As Double
        Dim InfoOption As Object
        Dim Stage As Integer, StageIdx As Integer, LookIndex As Integer
        Dim FutilityBeta As Double
        Dim ReportIndex As Integer
        Dim Count1 As Integer, Count2 As Integer
        Dim Values1() As Double, Values2() As Double
        Dim Text1 As String, Text2 As String
        Dim ErrorCode As Integer
        ' NumStages sizes nearly every per-stage array below. Each of those arrays has upper bound
        ' NumStages, so index ConstantHashValue(0) can hold design-wide values next to the stage
        ' entries. CInt rounds half to even, so a fractional panel value is rounded rather than
        ' cut.
        Dim NumStages As Integer = CInt(Panel(ConstantHashValue(1637)).ValueArray(ConstantHashValue(0)))

        ' Looks gets upper bound NumStages + ConstantHashValue(1). Element ConstantHashValue(0) is
        ' the template filled from the panel, and stage elements receive copies through
        ' CopySpendingSetup. Every CopyLooks variant below walks the full range up to StageCount +
        ' ConstantHashValue(1), so each element takes part in the cloning.
        Looks = New BoundaryCalculator.LookType(NumStages + ConstantHashValue(1)) {}
        ' The panel stores the design choice with an offset, so ConstantHashValue(1) is added
        ' before the value is used. Every Select Case on GSDesign in this module handles the
        ' literal cases 1 to 9. A value outside that range therefore leaves hypothesis, SideCount,
        ' spending functions and boundaries untouched.
        Looks(ConstantHashValue(0)).GSDesign = CInt(Panel(ConstantHashValue(1645)).ValueArray(ConstantHashValue(0)) + ConstantHashValue(1))
        ' VarEstType is fixed at ConstantHashValue(1) rather than read from the panel.
        ' ComputeInformation later passes it to ComputeMaxInformation, where only VarEstType 0
        ' takes the pooled branch.
        MeanInfo.VarEstType = ConstantHashValue(1)
        ' The zero method, zero value and CCType travel in MeanInfo, which is handed to both
        ' ComputeBoundaryTable passes and to both WriteInputSummary calls.
        MeanInfo.ZeroMethod = CInt(Panel(ConstantHashValue(1986)).ValueArray(ConstantHashValue(0)))
        ' ZeroValue is stored as an absolute value, so a negative panel entry and its positive
        ' counterpart give the same setting.
        MeanInfo.ZeroValue = NumericHelpers.AbsoluteNumber(Panel(ConstantHashValue(1521)).ValueArray(ConstantHashValue(0)))
        MeanInfo.CCType = CInt(Panel(ConstantHashValue(1630)).ValueArray(ConstantHashValue(0)))
        ' TestType is reused in the boundary merge of design 3 and in WriteDetailReports and
        ' WriteBetaReports. In those places, TestType = 0 decides whether harm-side bounds are
        ' negated and whether extra sections are written.
        TestType = CInt(Panel(ConstantHashValue(1652)).ValueArray(ConstantHashValue(0)))
        ' BoundLimit is the magnitude that designs 6 and 9 test with Math.Abs to decide whether a
        ' lower bound still takes part in the overlap search. It is also passed on to
        ' ComputeBoundaryTable and every report writer.
        BoundLimit = ConstantKeyValue(20)
        ' All ten formats are built from the Decimals value the caller passed in. Decimals is
        ' overwritten with ConstantKeyValue(5) further down, so these calls must stay ahead of
        ' that assignment or they would format with the new value.
        PowerFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1709)).ValueArray(ConstantHashValue(0)), Decimals)
        TimeFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1711)).ValueArray(ConstantHashValue(0)), Decimals)
        SpentFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1712)).ValueArray(ConstantHashValue(0)), Decimals)
        StageFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1713)).ValueArray(ConstantHashValue(0)), Decimals)
        BoundFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1714)).ValueArray(ConstantHashValue(0)), Decimals)
        SampleFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1715)).ValueArray(ConstantHashValue(0)), Decimals)
        NominalFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1716)).ValueArray(ConstantHashValue(0)), Decimals)
        MeanFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1717)).ValueArray(ConstantHashValue(0)), Decimals)
        InfoFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1718)).ValueArray(ConstantHashValue(0)), Decimals)
        AlphaFormat = TextFormatter.BuildNumberFormat(Panel(ConstantHashValue(1264)).ValueArray(ConstantHashValue(0)), Decimals)
        MaxIterations = CInt(Panel(ConstantHashValue(1695)).ValueArray(ConstantHashValue(0)))
        ' Any iteration limit below ConstantHashValue(2) is replaced by the default
        ' ConstantHashValue(541). The resulting limit reaches both ComputeBoundaryTable passes and
        ' is printed in both input summaries.
        If MaxIterations < ConstantHashValue(2) Then
            MaxIterations = ConstantHashValue(541)
        End If

        ' OutputOption = 0 later makes the first ComputeBoundaryTable result the reported design
        ' and null value; any other value picks the second result.
        OutputOption = CInt(Panel(ConstantHashValue(1699)).ValueArray(ConstantHashValue(0)))
        ' Each report flag read here gates one section at the end of RunDesign, and a nonzero
        ' value writes that section.
        ReportBoundaries = CInt(Panel(ConstantHashValue(1703)).ValueArray(ConstantHashValue(0)))
        ReportSpending = CInt(Panel(ConstantHashValue(1704)).ValueArray(ConstantHashValue(0)))
        ReportSampleSize = CInt(Panel(ConstantHashValue(1705)).ValueArray(ConstantHashValue(0)))
        ReportDetails = CInt(Panel(ConstantHashValue(1706)).ValueArray(ConstantHashValue(0)))
        ReportBeta = CInt(Panel(ConstantHashValue(1707)).ValueArray(ConstantHashValue(0)))

        ' The nine designs fall into three repeating groups. Designs 1, 4 and 7 take the
        ' hypothesis from the panel entry keyed by ConstantHashValue(670) plus
        ' ConstantHashValue(1). They use SideCount ConstantHashValue(1) and pass the same
        ' hypothesis on to AltHypoBasic. Designs 2, 5 and 8 force the hypothesis to
        ' ConstantHashValue(0). Designs 3, 6 and 9 read it from the entry keyed by
        ' ConstantHashValue(1649) but still set AltHypoBasic to ConstantHashValue(0). The last two
        ' groups both use SideCount ConstantHashValue(2).
        Select Case Looks(ConstantHashValue(0)).GSDesign
            Case 1
                Looks(ConstantHashValue(0)).AlternativeHypo = CInt(Panel(ConstantHashValue(670)).ValueArray(ConstantHashValue(0)) + ConstantHashValue(1))
                SideCount = ConstantHashValue(1)
                MeanInfo.AltHypoBasic = Looks(ConstantHashValue(0)).AlternativeHypo
            Case 2
                Looks(ConstantHashValue(0)).AlternativeHypo = ConstantHashValue(0)
                SideCount = ConstantHashValue(2)
                MeanInfo.AltHypoBasic = ConstantHashValue(0)
            Case 3
                Looks(ConstantHashValue(0)).AlternativeHypo = CInt(Panel(ConstantHashValue(1649)).ValueArray(ConstantHashValue(0)) + ConstantHashValue(1))
                SideCount = ConstantHashValue(2)
                MeanInfo.AltHypoBasic = ConstantHashValue(0)
            Case 4
                Looks(ConstantHashValue(0)).AlternativeHypo = CInt(Panel(ConstantHashValue(670)).ValueArray(ConstantHashValue(0)) + ConstantHashValue(1))
                SideCount = ConstantHashValue(1)
                MeanInfo.AltHypoBasic = Looks(ConstantHashValue(0)).AlternativeHypo
            Case 5
                Looks(ConstantHashValue(0)).AlternativeHypo = ConstantHashValue(0)
                SideCount = ConstantHashValue(2)
                MeanInfo.AltHypoBasic = ConstantHashValue(0)
            Case 6
                Looks(ConstantHashValue(0)).AlternativeHypo = CInt(Panel(ConstantHashValue(1649)).ValueArray(ConstantHashValue(0)) + ConstantHashValue(1))
                SideCount = ConstantHashValue(2)
                MeanInfo.AltHypoBasic = ConstantHashValue(0)
            Case 7
                Looks(ConstantHashValue(0)).AlternativeHypo = CInt(Panel(ConstantHashValue(670)).ValueArray(ConstantHashValue(0)) + ConstantHashValue(1))
                SideCount = ConstantHashValue(1)
                MeanInfo.AltHypoBasic = Looks(ConstantHashValue(0)).AlternativeHypo
            Case 8
                Looks(ConstantHashValue(0)).AlternativeHypo = ConstantHashValue(0)
                SideCount = ConstantHashValue(2)
                MeanInfo.AltHypoBasic = ConstantHashValue(0)
            Case 9
                Looks(ConstantHashValue(0)).AlternativeHypo = CInt(Panel(ConstantHashValue(1649)).ValueArray(ConstantHashValue(0)) + ConstantHashValue(1))
                SideCount = ConstantHashValue(2)
                MeanInfo.AltHypoBasic = ConstantHashValue(0)
        End Select
        ' AlternativeHypoHold keeps the chosen hypothesis because every CopyLooksFor and
        ' CopyLooksWith helper sets AlternativeHypo to ConstantHashValue(2) on its clones. After
        ' the boundary search, each multi-array design copies the held value back into the rebuilt
        ' looks.
        Looks(ConstantHashValue(0)).AlternativeHypoHold = Looks(ConstantHashValue(0)).AlternativeHypo

        ' Sides and the hypothesis text follow the literal hypothesis code. Code 0 gets
        ' ConstantKeyValue(8), while codes 1 and 2 get ConstantKeyValue(0), each with its own
        ' text. Codes outside 0 to 2 leave Sides and AltHypoStr as the new LookType holds them.
        ' Later, designs 5 and 8 restore Sides to ConstantKeyValue(8) and the other multi-array
        ' designs to ConstantKeyValue(0).
        Select Case Looks(ConstantHashValue(0)).AlternativeHypo
            Case 0
                Looks(ConstantHashValue(0)).Sides = ConstantKeyValue(8)
                Looks(ConstantHashValue(0)).AltHypoStr = StringTable.GetText(1211431)
            Case 1
                Looks(ConstantHashValue(0)).Sides = ConstantKeyValue(0)
                Looks(ConstantHashValue(0)).AltHypoStr = StringTable.GetText(1211490)
            Case 2
                Looks(ConstantHashValue(0)).Sides = ConstantKeyValue(0)
                Looks(ConstantHashValue(0)).AltHypoStr = StringTable.GetText(1210474)
        End Select

        ' Runs after the hypothesis switch so that, for the three GSDesign values matched here,
        ' one shared text replaces whatever the hypothesis code chose.
        Select Case Looks(ConstantHashValue(0)).GSDesign
            Case ConstantHashValue(12)
                Looks(ConstantHashValue(0)).AltHypoStr = StringTable.GetText(1210450)
            Case ConstantHashValue(8)
                Looks(ConstantHashValue(0)).AltHypoStr = StringTable.GetText(1210450)
            Case ConstantHashValue(25)
                Looks(ConstantHashValue(0)).AltHypoStr = StringTable.GetText(1210450)
        End Select

        ' Builds the design effect on the template look. DeltaDesign is the plain difference of
        ' the two means, so Mean1 = 0.6 and Mean2 = 0.4 give 0.2, and DeltaData starts as that
        ' same value.
        With Looks(ConstantHashValue(0))
            .Mean1Design = Mean1
            .Mean2Design = Mean2
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            Count1 = ConstantHashValue(0)
            Count2 = ConstantHashValue(0)
            ' Values1 and Values2 get upper bound ConstantHashValue(2) - 1 before parsing. Count1,
            ' Count2, Text1 and Text2 start empty, so the parser fills them from a known state.
            Values1 = New Double(ConstantHashValue(2) - 1) {}
            Values2 = New Double(ConstantHashValue(2) - 1) {}
            Text1 = ""
            Text2 = ""
            ' Both panel values are converted with CStr before parsing, so whatever type the entry
            ' holds arrives as text.
            Dim InfoText As String = CStr(Panel(ConstantHashValue(1987)).ValueArray(ConstantHashValue(0)))
            Dim InfoText2 As String = CStr(Panel(ConstantHashValue(1988)).ValueArray(ConstantHashValue(0)))
            ' Each text is split using the delimiter from the string table and the two
            ' ConstantKeyValue arguments. Results come back through the ByRef Count, Values and
            ' Text arguments.
            DelimitedTextParser.ParseValues(InfoText, StringTable.GetText(1210536), ConstantKeyValue(140), ConstantKeyValue(141), Count1, Values1, Text1)
            DelimitedTextParser.ParseValues(InfoText2, StringTable.GetText(1210536), ConstantKeyValue(140), ConstantKeyValue(141), Count2, Values2, Text2)
            ' A single delta entry is set up. NumDels is ConstantHashValue(1), and Del gets that
            ' as its upper bound, so Del(ConstantHashValue(1)) is the one slot used. It holds the
            ' design delta and the two means. Every later boundary read takes EffectiveBoundLow,
            ' EffectiveBoundUp and AlphaNom from this same slot.
            .iDelRptId = ConstantHashValue(1)
            .NumDels = ConstantHashValue(1)
            .Del = New BoundaryCalculator.PowerSpendType(.NumDels) {}
            .Del(ConstantHashValue(1)).Delta = .DeltaDesign
            .Del(ConstantHashValue(1)).FirstMoment = .Mean1Design
            .Del(ConstantHashValue(1)).SecondMoment = .Mean2Design
            .DelDesignFlag = ConstantHashValue(1)
        End With
        ' Delta mirrors DeltaDesign on the template look, and Mean1Out hands the first mean back
        ' to the caller unchanged.
        Looks(ConstantHashValue(0)).Delta = Looks(ConstantHashValue(0)).DeltaDesign
        Mean1Out = Mean1
        ' Decimals is reset only after the formats above were built from the caller's value. From
        ' here on, the caller sees ConstantKeyValue(5).
        Decimals = ConstantKeyValue(5)
        Looks(ConstantHashValue(0)).NumStages = NumStages

        ' Reads the spending functions the design needs into the template look. Each design reads
        ' BoundaryEfficacySpending with Alpha. Designs 3, 6 and 9 also read BoundaryHarmSpending,
        ' designs 4 to 9 read BoundaryFutilityEfficacySpending with FutilityBeta, and designs 6
        ' and 9 add BoundaryFutilityHarmSpending. All calls share one ErrorMessage, which is
        ' checked once after the Select.
        Select Case Looks(ConstantHashValue(0)).GSDesign
            Case 1
                ' The third argument matches the record being filled: ConstantHashValue(0) for
                ' efficacy, ConstantHashValue(1) for harm, ConstantHashValue(2) for
                ' futility-efficacy and ConstantHashValue(12) for futility-harm. The second
                ' argument is ConstantHashValue(1) for the alpha-based calls and
                ' ConstantHashValue(2) for the beta-based ones.
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1664)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
            Case 2
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1664)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
            Case 3
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1664)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(1), Panel(ConstantHashValue(1668)), Panel(ConstantHashValue(1669)), Panel(ConstantHashValue(1670)), Panel(ConstantHashValue(1671)), Alpha, Panel(ConstantHashValue(1673)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1672)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryHarmSpending, SideCount, ErrorMessage)
            Case 4
                ' FutilityBeta is read from the same panel entry that later becomes TestBeta. The
                ' futility spending functions and the beta used by CopyLooksWithFutility therefore
                ' start from one value.
                FutilityBeta = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1675)).ValueArray(ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1664)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
                ' Futility calls pass FutilityBeta where efficacy and harm calls pass Alpha. They
                ' also pass the panel entries keyed by ConstantHashValue(1683) and
                ' ConstantHashValue(1692) in the two slots that alpha-based calls fill with the
                ' entry keyed by ConstantHashValue(0).
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(2), ConstantHashValue(2), Panel(ConstantHashValue(1676)), Panel(ConstantHashValue(1678)), Panel(ConstantHashValue(1679)), Panel(ConstantHashValue(1680)), FutilityBeta, Panel(ConstantHashValue(1682)), Panel(ConstantHashValue(1683)), Panel(ConstantHashValue(1692)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending, SideCount, ErrorMessage)
            Case 5
                FutilityBeta = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1675)).ValueArray(ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1664)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(2), ConstantHashValue(2), Panel(ConstantHashValue(1676)), Panel(ConstantHashValue(1678)), Panel(ConstantHashValue(1679)), Panel(ConstantHashValue(1680)), FutilityBeta, Panel(ConstantHashValue(1682)), Panel(ConstantHashValue(1683)), Panel(ConstantHashValue(1692)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending, SideCount, ErrorMessage)
            Case 6
                FutilityBeta = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1675)).ValueArray(ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1664)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(1), Panel(ConstantHashValue(1668)), Panel(ConstantHashValue(1669)), Panel(ConstantHashValue(1670)), Panel(ConstantHashValue(1671)), Alpha, Panel(ConstantHashValue(1673)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1672)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryHarmSpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(2), ConstantHashValue(2), Panel(ConstantHashValue(1676)), Panel(ConstantHashValue(1678)), Panel(ConstantHashValue(1679)), Panel(ConstantHashValue(1680)), FutilityBeta, Panel(ConstantHashValue(1682)), Panel(ConstantHashValue(1683)), Panel(ConstantHashValue(1692)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(2), ConstantHashValue(12), Panel(ConstantHashValue(1685)), Panel(ConstantHashValue(1686)), Panel(ConstantHashValue(1687)), Panel(ConstantHashValue(1688)), FutilityBeta, Panel(ConstantHashValue(1690)), Panel(ConstantHashValue(1691)), Panel(ConstantHashValue(1692)), Panel(ConstantHashValue(1689)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryFutilityHarmSpending, SideCount, ErrorMessage)
            Case 7
                FutilityBeta = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1675)).ValueArray(ConstantHashValue(0)))
                ' For designs 7 to 9, the efficacy call passes the entry keyed by
                ' ConstantHashValue(1681) where designs 1 to 6 pass ConstantHashValue(1664). The
                ' futility calls of every design use that same entry.
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(2), ConstantHashValue(2), Panel(ConstantHashValue(1676)), Panel(ConstantHashValue(1678)), Panel(ConstantHashValue(1679)), Panel(ConstantHashValue(1680)), FutilityBeta, Panel(ConstantHashValue(1682)), Panel(ConstantHashValue(1683)), Panel(ConstantHashValue(1692)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending, SideCount, ErrorMessage)
            Case 8
                FutilityBeta = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1675)).ValueArray(ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(2), ConstantHashValue(2), Panel(ConstantHashValue(1676)), Panel(ConstantHashValue(1678)), Panel(ConstantHashValue(1679)), Panel(ConstantHashValue(1680)), FutilityBeta, Panel(ConstantHashValue(1682)), Panel(ConstantHashValue(1683)), Panel(ConstantHashValue(1692)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending, SideCount, ErrorMessage)
            Case 9
                FutilityBeta = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1675)).ValueArray(ConstantHashValue(0)))
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(0), Panel(ConstantHashValue(1656)), Panel(ConstantHashValue(1658)), Panel(ConstantHashValue(1660)), Panel(ConstantHashValue(1662)), Alpha, Panel(ConstantHashValue(1666)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryEfficacySpending, SideCount, ErrorMessage)
                ' Design 9 passes the entry keyed by ConstantHashValue(1689) to its harm call,
                ' where designs 3 and 6 pass ConstantHashValue(1672).
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(1), ConstantHashValue(1), Panel(ConstantHashValue(1668)), Panel(ConstantHashValue(1669)), Panel(ConstantHashValue(1670)), Panel(ConstantHashValue(1671)), Alpha, Panel(ConstantHashValue(1673)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(0)), Panel(ConstantHashValue(1689)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryHarmSpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(2), ConstantHashValue(2), Panel(ConstantHashValue(1676)), Panel(ConstantHashValue(1678)), Panel(ConstantHashValue(1679)), Panel(ConstantHashValue(1680)), FutilityBeta, Panel(ConstantHashValue(1682)), Panel(ConstantHashValue(1683)), Panel(ConstantHashValue(1692)), Panel(ConstantHashValue(1681)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending, SideCount, ErrorMessage)
                BoundaryCalculator.ReadSpendingFunction(TestType, ConstantHashValue(2), ConstantHashValue(12), Panel(ConstantHashValue(1685)), Panel(ConstantHashValue(1686)), Panel(ConstantHashValue(1687)), Panel(ConstantHashValue(1688)), FutilityBeta, Panel(ConstantHashValue(1690)), Panel(ConstantHashValue(1691)), Panel(ConstantHashValue(1692)), Panel(ConstantHashValue(1689)), Looks(ConstantHashValue(0)).AlternativeHypo, Looks(ConstantHashValue(0)).NumStages, Looks(ConstantHashValue(0)).BoundaryFutilityHarmSpending, SideCount, ErrorMessage)
        End Select

        ' A non-empty message from any spending call stops the run here, before any stage array is
        ' allocated. VB string comparison treats Nothing as empty, so an unset ErrorMessage lets
        ' the run continue.
        If ErrorMessage > "" Then
            Exit Sub
        End If

        ' FuncID is taken again from the panel after ReadSpendingFunction, and FuncParm starts at
        ' ConstantKeyValue(5). Only FuncID 0 and FuncID ConstantHashValue(8) then read a
        ' parameter, each from its own panel entry.
        Looks(ConstantHashValue(0)).BoundaryEfficacySpending.FuncID = CInt(Panel(ConstantHashValue(1656)).ValueArray(ConstantHashValue(0)))
        Looks(ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = ConstantKeyValue(5)
        Select Case Looks(ConstantHashValue(0)).BoundaryEfficacySpending.FuncID
            Case 0
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1658)).ValueArray(ConstantHashValue(0)))
            Case ConstantHashValue(8)
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1660)).ValueArray(ConstantHashValue(0)))
        End Select

        ' For FuncID 0 and 6, the display name embeds FuncParm between two string-table parts.
        ' FuncID 1 to 5 use fixed texts. FuncID 7 and any other value leave Name as
        ' ReadSpendingFunction or the LookType default left it.
        Select Case Looks(ConstantHashValue(0)).BoundaryEfficacySpending.FuncID
            Case 0
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetText(1210832) & Looks(ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetText(1210846)
            Case 1
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetText(1210941)
            Case 2
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetText(1210910)
            Case 3
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetText(1210585)
            Case 4
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetText(1210783)
            Case 5
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetText(1210759)
            Case 6
                Looks(ConstantHashValue(0)).BoundaryEfficacySpending.Name = StringTable.GetText(1210860) & Looks(ConstantHashValue(0)).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetText(1210846)
            Case 7
        End Select
        ' InitialK is normalized and then converted with CInt, which rounds to the nearest integer
        ' and sends halves to the even neighbour.
        Looks(ConstantHashValue(0)).InitialK = CInt(NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1989)).ValueArray(ConstantHashValue(0))))

        ' The Hold copies protect alpha and beta. CopyLooksForEfficacy and CopyLooksWithHarm
        ' divide TestAlpha by a factor on their clones, and the two futility helpers replace
        ' TestAlpha with TestBeta divided by a factor. After each multi-array search, the rebuilt
        ' looks take TestAlpha and TestBeta back from these fields.
        TestAlpha = Alpha
        ' TestBeta comes from the same panel entry as FutilityBeta. It is set for every design,
        ' including the three that read no futility function.
        TestBeta = NumericHelpers.GetNumberNormalized(Panel(ConstantHashValue(1675)).ValueArray(ConstantHashValue(0)))
        Looks(ConstantHashValue(0)).TestAlpha = TestAlpha
        Looks(ConstantHashValue(0)).TestAlphaHold = TestAlpha
        Looks(ConstantHashValue(0)).TestBeta = TestBeta
        Looks(ConstantHashValue(0)).TestBetaHold = TestBeta
        ' Each per-stage array has upper bound NumStages. Index ConstantHashValue(0) holds the
        ' design-wide value, and the stage entries follow it.
        Looks(ConstantHashValue(0)).Sig1K = New Double(NumStages) {}
        Looks(ConstantHashValue(0)).Sig2K = New Double(NumStages) {}
        Looks(ConstantHashValue(0)).Sig1KIn = New String(NumStages) {}
        Looks(ConstantHashValue(0)).Sig2KIn = New String(NumStages) {}
        Looks(ConstantHashValue(0)).Sig1Stg = New Double(NumStages) {}
        Looks(ConstantHashValue(0)).Sig2Stg = New Double(NumStages) {}
        Looks(ConstantHashValue(0)).Sig1StgIn = New String(NumStages) {}
        Looks(ConstantHashValue(0)).Sig2StgIn = New String(NumStages) {}
        Looks(ConstantHashValue(0)).Sample1Size = New Double(NumStages) {}
        Looks(ConstantHashValue(0)).Sample2Size = New Double(NumStages) {}
        Looks(ConstantHashValue(0)).N1In = New Double(NumStages) {}
        Looks(ConstantHashValue(0)).N2In = New Double(NumStages) {}
        ' The given sizes go into index ConstantHashValue(0) and into the last stage.
        ' ComputeInformation later rewrites every stage entry, the last one included, as the
        ' index-ConstantHashValue(0) size times that stage's information proportion.
        Looks(ConstantHashValue(0)).Sample1Size(ConstantHashValue(0)) = N1
        Looks(ConstantHashValue(0)).Sample2Size(ConstantHashValue(0)) = N2
        Looks(ConstantHashValue(0)).Sample1Size(NumStages) = Looks(ConstantHashValue(0)).Sample1Size(ConstantHashValue(0))
        Looks(ConstantHashValue(0)).Sample2Size(NumStages) = Looks(ConstantHashValue(0)).Sample2Size(ConstantHashValue(0))
        ' MeanInfo's arrays must exist before Sigma1 and Sigma2 are written into them two lines
        ' below.
        MeanInfo.AllocateArrays()
        ' The Sigma values are stored both in the template look's index-ConstantHashValue(0) slot
        ' and in MeanInfo, so both carriers hold the same design values.
        Looks(ConstantHashValue(0)).Sig1K(ConstantHashValue(0)) = Sigma1
        Looks(ConstantHashValue(0)).Sig2K(ConstantHashValue(0)) = Sigma2
        MeanInfo.Sigma1(ConstantHashValue(0)) = Sigma1
        MeanInfo.Sigma2(ConstantHashValue(0)) = Sigma2
        ' InfoPropsAct must exist before either proportion source below writes into it.
        ' ComputeInformation later replaces InfoVal with a fresh array of its own.
        Looks(ConstantHashValue(0)).InfoVal = New Double(NumStages) {}
        Looks(ConstantHashValue(0)).InfoPropsAct = New Double(NumStages) {}
        ' InfoOption is an Object, so the comparisons below are late-bound. ConstantHashValue(0)
        ' gives equally spaced proportions, and ConstantHashValue(1) parses the user's list. Any
        ' other value leaves InfoPropsAct at the zeros of its fresh array, so ComputeInformation
        ' then yields zero stage sizes and information.
        InfoOption = Panel(ConstantHashValue(1639)).ValueArray(ConstantHashValue(0))

        If InfoOption = ConstantHashValue(0) Then
            ' With equal spacing, each interim stage gets Stage / NumStages. VB's / operator
            ' returns a Double, so with NumStages = 4, stage 2 gets 0.5 rather than a truncated 0.
            ' The final stage is set outside the loop.
            For Stage = ConstantHashValue(1) To NumStages - ConstantHashValue(1)
                Looks(ConstantHashValue(0)).InfoPropsAct(Stage) = Stage / NumStages
            Next
            ' The final proportion is written directly as ConstantKeyValue(0) instead of being
            ' computed as NumStages / NumStages.
            Looks(ConstantHashValue(0)).InfoPropsAct(NumStages) = ConstantKeyValue(0)
        ElseIf InfoOption = ConstantHashValue(1) Then
            ErrorCode = ConstantHashValue(0)
            ' NormalizeValues parses the trimmed list into InfoPropsAct for NumStages stages and
            ' reports problems in ErrorCode. Codes ConstantHashValue(1), ConstantHashValue(2) and
            ' ConstantHashValue(12) each map to their own message and end the run. Any other code
            ' continues with whatever the parser stored.
            BoundaryCalculator.NormalizeValues(NumStages, Trim(CStr(Panel(ConstantHashValue(1641)).ValueArray(ConstantHashValue(0)))), Looks(ConstantHashValue(0)).InfoPropsAct, ErrorCode)
            If ErrorCode = ConstantHashValue(1) Then
                ErrorMessage = StringTable.GetText(1210995)
                Exit Sub
            End If
            If ErrorCode = ConstantHashValue(2) Then
                ErrorMessage = StringTable.GetText(1211267)
                Exit Sub
            End If
            If ErrorCode = ConstantHashValue(12) Then
                ErrorMessage = StringTable.GetText(1211333)
                Exit Sub
            End If
        End If

        ' ScenarioCount and ScenarioLast are both ConstantHashValue(0). Every For ScenarioIndex
        ' loop below therefore starts and ends at the same value, running exactly once on
        ' Looks(ConstantHashValue(0)).
        StageCount = Looks(ConstantHashValue(0)).NumStages
        ScenarioCount = ConstantHashValue(0)
        ScenarioLast = ScenarioCount
        ' Sizes and information are computed on the template look only. The stage looks get
        ' spending setup in the next loop, but not these size and information arrays.
        ComputeInformation(Looks(ConstantHashValue(0)), MeanInfo.VarEstType)
        For Stage = ConstantHashValue(1) To Looks(ConstantHashValue(0)).NumStages
            ' Copies design, stage counts, hypothesis, sides, alpha, beta and all four spending
            ' functions from the template into each stage look, from index ConstantHashValue(1) to
            ' NumStages.
            CopySpendingSetup(Looks(ConstantHashValue(0)), Looks(Stage))
        Next
        ' These NominalLevel and LowBoundZ arrays are created after CopySpendingSetup, so they
        ' replace whatever that step left. They start as zeros with upper bound NumStages, ready
        ' for the per-stage writes in the design branches.
        For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
            Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel = New Double(Looks(ScenarioIndex).NumStages) {}
            Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ = New Double(Looks(ScenarioIndex).NumStages) {}
            Looks(ScenarioIndex).BoundaryHarmSpending.NominalLevel = New Double(Looks(ScenarioIndex).NumStages) {}
            Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ = New Double(Looks(ScenarioIndex).NumStages) {}
            Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel = New Double(Looks(ScenarioIndex).NumStages) {}
            Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ = New Double(Looks(ScenarioIndex).NumStages) {}
            Looks(ScenarioIndex).BoundaryFutilityHarmSpending.NominalLevel = New Double(Looks(ScenarioIndex).NumStages) {}
            Looks(ScenarioIndex).BoundaryFutilityHarmSpending.LowBoundZ = New Double(Looks(ScenarioIndex).NumStages) {}
        Next

        ' Computes boundaries for the chosen design. Every branch builds working clones of Looks,
        ' runs a BoundaryCalculator routine on them and rebuilds Looks from a clone array. It then
        ' copies each stage's bounds, cumulative spending and nominal levels from the
        ' Del(ConstantHashValue(1)) slot of the working copies into the spending records of Looks.
        Select Case Looks(ConstantHashValue(0)).GSDesign
            Case 1
                ' Design 1 works on a single clone array because only the efficacy function takes
                ' part. CopyLooks clones each element without changing hypothesis, sides or alpha.
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooks(StageCount + ConstantHashValue(1), ConstantKeyValue(0), Looks, EffLooks)
                ' BuildStageBoundaries runs on the clones. The results come back by cloning each
                ' element into Looks again, so later reads of Del see the computed bounds.
                BoundaryCalculator.BuildStageBoundaries(EffLooks, PanelForm)
                CopyLooks(StageCount + ConstantHashValue(1), ConstantKeyValue(0), EffLooks, Looks)
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    For Stage = ConstantHashValue(1) To Looks(ScenarioIndex).NumStages
                        ' Only the efficacy record is filled. Its lower and upper bounds and
                        ' nominal level come straight from the Del slot, for each stage from
                        ' ConstantHashValue(1) upward.
                        Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage) = Looks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                        Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = Looks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                        Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = Looks(ScenarioIndex).Del(ConstantHashValue(1)).AlphaNom(Stage)
                    Next
                Next

            ' Design 2 uses the same single-array pass as design 1.
            Case 2
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooks(StageCount + ConstantHashValue(1), ConstantKeyValue(0), Looks, EffLooks)
                BoundaryCalculator.BuildStageBoundaries(EffLooks, PanelForm)
                CopyLooks(StageCount + ConstantHashValue(1), ConstantKeyValue(0), EffLooks, Looks)
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    ' Unlike the other branches, this stage loop begins at index
                    ' ConstantHashValue(0). The harm record's lower bound copies the efficacy
                    ' lower bound, and the nominal level is AlphaNom divided by
                    ' ConstantKeyValue(8). ComputeTotalSpentCumulativeAt reads from and writes to
                    ' the same efficacy record.
                    For Stage = ConstantHashValue(0) To Looks(ScenarioIndex).NumStages
                        Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage) = Looks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                        Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage) = Looks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                        Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = Looks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                        Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = Looks(ScenarioIndex).Del(ConstantHashValue(1)).AlphaNom(Stage) / ConstantKeyValue(8)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(Stage, Looks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                    Next
                Next

            ' Design 3 searches efficacy and harm separately. Both clone arrays get TestAlpha
            ' divided by ConstantKeyValue(8). HarmLooks carries the harm function in its
            ' BoundaryEfficacySpending slot, which is why harm spending is read from HarmLooks'
            ' efficacy record.
            Case 3
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim HarmLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooksForEfficacy(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, EffLooks)
                CopyLooksWithHarm(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, HarmLooks)
                ' The two searches are independent; each writes its bounds into its own clones'
                ' Del slot.
                BoundaryCalculator.BuildStageBoundaries(EffLooks, PanelForm)
                BoundaryCalculator.BuildStageBoundaries(HarmLooks, PanelForm)
                ' Looks is rebuilt from the efficacy clones. Its BoundaryHarmSpending is the one
                ' EffLooks carried through unchanged, not the one HarmLooks worked on, so every
                ' harm result below is taken from HarmLooks explicitly. The forced hypothesis,
                ' alpha and beta are then put back from the Hold fields, and this design sets
                ' Sides to ConstantKeyValue(0).
                For LookIndex = ConstantHashValue(0) To StageCount + ConstantHashValue(1)
                    Looks(LookIndex) = CType(EffLooks(LookIndex).Clone(), BoundaryCalculator.LookType)
                    Looks(LookIndex).AlternativeHypo = Looks(LookIndex).AlternativeHypoHold
                    Looks(LookIndex).TestAlpha = Looks(LookIndex).TestAlphaHold
                    Looks(LookIndex).TestBeta = Looks(LookIndex).TestBetaHold
                    Looks(LookIndex).Sides = ConstantKeyValue(0)
                Next
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    For Stage = ConstantHashValue(1) To Looks(ScenarioIndex).NumStages
                        ' TestDirection, taken from the rebuilt look, chooses which side each
                        ' record uses. Direction 0 puts efficacy on the lower side, negated from
                        ' EffLooks' upper bound when TestType = 0, and harm on the upper side.
                        ' Direction ConstantHashValue(1) mirrors this, negating the harm lower
                        ' bound when TestType = 0.
                        Select Case Looks(ScenarioIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                If TestType = 0 Then
                                    Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Else
                                    Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                End If
                                Looks(ScenarioIndex).BoundaryHarmSpending.HighBoundZ(Stage) = HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                ' Efficacy lower-side spending is copied from EffLooks and harm
                                ' upper-side spending from HarmLooks. SumSpending then writes the
                                ' combined spending of both records into the efficacy record.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, HarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryHarmSpending, Looks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                            Case ConstantHashValue(1)
                                Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                If TestType = 0 Then
                                    Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage) = -HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Else
                                    Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage) = HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                End If
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, HarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                        End Select
                        ' Nominal levels come from each search's AlphaNom in both directions,
                        ' rather than from a normal CDF as in designs 4, 6, 7 and 9.
                        Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).AlphaNom(Stage)
                        Looks(ScenarioIndex).BoundaryHarmSpending.NominalLevel(Stage) = HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).AlphaNom(Stage)
                    Next
                Next

            ' Design 4 pairs efficacy with futility, and both clone arrays use factor
            ' ConstantKeyValue(0). FutLooks carry the futility function in the efficacy slot and
            ' use TestBeta divided by that factor as their TestAlpha.
            Case 4
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim FutLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooksForEfficacy(StageCount + ConstantHashValue(1), ConstantKeyValue(0), Looks, EffLooks)
                CopyLooksWithFutility(StageCount + ConstantHashValue(1), ConstantKeyValue(0), Looks, FutLooks)
                ' OverlapCounts is recreated with one entry per stage index, and every entry is
                ' set to ConstantHashValue(0) before ComputeSpendingTables reads it.
                OverlapCounts = New Integer(Looks(ConstantHashValue(0)).NumStages) {}
                For StageIdx = ConstantHashValue(0) To Looks(ConstantHashValue(0)).NumStages
                    OverlapCounts(StageIdx) = ConstantHashValue(0)
                Next
                ' One ComputeSpendingTables call in mode ConstantHashValue(1) handles both arrays.
                ' The merge below reads both the efficacy and the futility bounds from EffLooks'
                ' Del slot, and only the futility spending from FutLooks.
                BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                For LookIndex = ConstantHashValue(0) To StageCount + ConstantHashValue(1)
                    Looks(LookIndex) = CType(EffLooks(LookIndex).Clone(), BoundaryCalculator.LookType)
                    Looks(LookIndex).AlternativeHypo = Looks(LookIndex).AlternativeHypoHold
                    Looks(LookIndex).TestAlpha = Looks(LookIndex).TestAlphaHold
                    Looks(LookIndex).TestBeta = Looks(LookIndex).TestBetaHold
                    Looks(LookIndex).Sides = ConstantKeyValue(0)
                Next
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    For Stage = ConstantHashValue(1) To Looks(ScenarioIndex).NumStages
                        Select Case Looks(ScenarioIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' Direction 0 stores efficacy on the lower side as the negated
                                ' upper bound and futility on the upper side as the negated lower
                                ' bound. An upper bound of 2.2 and a lower bound of 0.4 thus
                                ' become -2.2 and -0.4.
                                Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.HighBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                ' Nominal levels come from the standard normal CDF of the stored
                                ' bound. In direction 0, the level is the lower tail at the
                                ' efficacy lower bound, so a bound of -2 gives about 0.0228.
                                Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.HighBoundZ(Stage))
                            Case ConstantHashValue(1)
                                ' Direction ConstantHashValue(1) keeps the bounds as computed,
                                ' with efficacy on the upper side and futility on the lower side.
                                ' Spending is copied from the matching sides of each clone array.
                                Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                ' For this direction the level is ConstantKeyValue(0) minus the
                                ' CDF at the bound, the counterpart of the lower-tail form used in
                                ' direction 0.
                                Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage))
                        End Select
                    Next
                Next

            ' Design 5 uses the same pairing with factor ConstantKeyValue(8). Unless the futility
            ' function keeps overlaps, it searches for how many leading stages need overlap
            ' handling.
            Case 5
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim FutLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooksForEfficacy(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, EffLooks)
                CopyLooksWithFutility(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, FutLooks)
                OverlapCounts = New Integer(Looks(ConstantHashValue(0)).NumStages) {}
                For StageIdx = ConstantHashValue(0) To Looks(ConstantHashValue(0)).NumStages
                    OverlapCounts(StageIdx) = ConstantHashValue(0)
                Next
                ' With KeepOverlapped = 0, the tables are computed once and the inner loop then
                ' walks the interim stages. While the efficacy lower bound from the latest pass is
                ' below ConstantKeyValue(5), it adds ConstantHashValue(1) to
                ' OverlapCounts(ScenarioIndex) and recomputes. The first stage that fails the test
                ' ends the walk.
                If FutLooks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                    For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                        For StageIdx = ConstantHashValue(1) To Looks(ConstantHashValue(0)).NumStages - ConstantHashValue(1)
                            If Not (EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx) < ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            OverlapCounts(ScenarioIndex) += ConstantHashValue(1)
                            BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                        Next
                    Next
                Else
                    ' A nonzero KeepOverlapped means a single pass with the counts as set above
                    ' and no overlap walk.
                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                End If
                ' Designs 5 and 8 restore Sides to ConstantKeyValue(8); the other multi-array
                ' designs use ConstantKeyValue(0).
                For LookIndex = ConstantHashValue(0) To StageCount + ConstantHashValue(1)
                    Looks(LookIndex) = CType(EffLooks(LookIndex).Clone(), BoundaryCalculator.LookType)
                    Looks(LookIndex).AlternativeHypo = Looks(LookIndex).AlternativeHypoHold
                    Looks(LookIndex).TestAlpha = Looks(LookIndex).TestAlphaHold
                    Looks(LookIndex).TestBeta = Looks(LookIndex).TestBetaHold
                    Looks(LookIndex).Sides = ConstantKeyValue(8)
                Next
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    For Stage = ConstantHashValue(1) To Looks(ScenarioIndex).NumStages
                        ' There is no TestDirection switch here: all four bounds come from
                        ' EffLooks, with the harm bounds as negated mirrors of the efficacy
                        ' bounds. For example, an upper bound of 2.5 and a lower bound of 0.3 give
                        ' a harm lower bound of -2.5 and a futility-harm upper bound of -0.3.
                        Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                        Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                        Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                        Looks(ScenarioIndex).BoundaryFutilityHarmSpending.HighBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                        ' Cumulative spent totals come from ComputeTotalSpentCumulativeAt on the
                        ' efficacy and futility clones. The futility nominal level is
                        ' ConstantKeyValue(0) minus the CDF at the efficacy lower bound.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                        Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).AlphaNom(Stage)
                        Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage))
                    Next
                Next

            ' Design 6 runs all four functions. Efficacy with futility goes through
            ' ComputeSpendingTables in mode ConstantHashValue(1), and harm with futility-harm in
            ' mode ConstantHashValue(2). Both calls share one OverlapCounts array.
            Case 6
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim FutLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim HarmLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim FutHarmLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooksForEfficacy(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, EffLooks)
                CopyLooksWithFutility(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, FutLooks)
                CopyLooksWithHarm(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, HarmLooks)
                CopyLooksWithFutilityHarm(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, FutHarmLooks)
                OverlapCounts = New Integer(Looks(ConstantHashValue(0)).NumStages) {}
                For StageIdx = ConstantHashValue(0) To Looks(ConstantHashValue(0)).NumStages
                    OverlapCounts(StageIdx) = ConstantHashValue(0)
                Next
                ' The same KeepOverlapped switch as in design 5 decides whether the overlap walk
                ' runs. The flag is read from the futility function held by FutLooks' template
                ' element.
                If FutLooks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(2), HarmLooks, FutHarmLooks, OverlapCounts, PanelForm)
                    For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                        For StageIdx = ConstantHashValue(1) To Looks(ConstantHashValue(0)).NumStages - ConstantHashValue(1)
                            Select Case Looks(ScenarioIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' A stage counts as overlapping when neither the efficacy nor
                                    ' the harm lower bound has magnitude BoundLimit and, in
                                    ' direction 0, the negated efficacy lower bound exceeds the
                                    ' harm lower bound. For example, bounds of 0.5 and -1.0 give
                                    ' -0.5 > -1.0, so the count grows. VB's And evaluates every
                                    ' operand, even after one is false.
                                    If Not ((Math.Abs(EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) = BoundLimit) = False And (Math.Abs(HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) = BoundLimit) = False And -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx) > HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) Then
                                        Exit For
                                    End If
                                    ' Each overlapping stage raises OverlapCounts(ScenarioIndex)
                                    ' and reruns both searches, so the next test sees bounds
                                    ' computed with the raised count.
                                    OverlapCounts(ScenarioIndex) += ConstantHashValue(1)
                                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(2), HarmLooks, FutHarmLooks, OverlapCounts, PanelForm)
                                Case ConstantHashValue(1)
                                    ' Direction ConstantHashValue(1) uses the mirror test: the
                                    ' efficacy lower bound must be below the negated harm lower
                                    ' bound, with the same BoundLimit checks.
                                    If Not ((Math.Abs(EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) = BoundLimit) = False And (Math.Abs(HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) = BoundLimit) = False And EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx) < -HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) Then
                                        Exit For
                                    End If
                                    OverlapCounts(ScenarioIndex) += ConstantHashValue(1)
                                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(2), HarmLooks, FutHarmLooks, OverlapCounts, PanelForm)
                            End Select
                        Next
                    Next
                Else
                    ' A nonzero KeepOverlapped means both searches run once with the counts as
                    ' initialised.
                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                    BoundaryCalculator.ComputeSpendingTables(ConstantHashValue(2), HarmLooks, FutHarmLooks, OverlapCounts, PanelForm)
                End If
                ' The rebuilt looks come from EffLooks. HarmLooks, FutLooks and FutHarmLooks
                ' therefore contribute only through the explicit reads in the merge below.
                For LookIndex = ConstantHashValue(0) To StageCount + ConstantHashValue(1)
                    Looks(LookIndex) = CType(EffLooks(LookIndex).Clone(), BoundaryCalculator.LookType)
                    Looks(LookIndex).AlternativeHypo = Looks(LookIndex).AlternativeHypoHold
                    Looks(LookIndex).TestAlpha = Looks(LookIndex).TestAlphaHold
                    Looks(LookIndex).TestBeta = Looks(LookIndex).TestBetaHold
                    Looks(LookIndex).Sides = ConstantKeyValue(0)
                Next
                ' The merge takes efficacy and futility bounds from EffLooks and harm bounds from
                ' HarmLooks. Spent totals are copied from each array's efficacy slot into the
                ' matching record of Looks. SumSpending then folds harm into efficacy and
                ' futility-harm into futility.
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    For Stage = ConstantHashValue(1) To Looks(ScenarioIndex).NumStages
                        Select Case Looks(ScenarioIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' In direction 0, efficacy and futility are negated from EffLooks,
                                ' while harm keeps HarmLooks' upper bound and futility-harm its
                                ' lower bound unchanged.
                                Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.HighBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                Looks(ScenarioIndex).BoundaryHarmSpending.HighBoundZ(Stage) = HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityHarmSpending.LowBoundZ(Stage) = HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, HarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, FutHarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryHarmSpending, Looks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityHarmSpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                ' In direction 0, efficacy and futility use lower-tail CDF values,
                                ' while harm and futility-harm use ConstantKeyValue(0) minus the
                                ' CDF. Direction ConstantHashValue(1) swaps the two forms.
                                Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.HighBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryHarmSpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryHarmSpending.HighBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityHarmSpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityHarmSpending.LowBoundZ(Stage))
                            Case ConstantHashValue(1)
                                ' Direction ConstantHashValue(1) keeps efficacy and futility as
                                ' computed and negates the harm pair instead.
                                Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage) = -HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityHarmSpending.HighBoundZ(Stage) = -HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, HarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, FutHarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryFutilityHarmSpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryHarmSpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityHarmSpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityHarmSpending.HighBoundZ(Stage))
                        End Select
                    Next
                Next

            ' Design 7 repeats design 4 but computes with ComputeLookBoundaries instead of
            ' ComputeSpendingTables.
            Case 7
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim FutLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooksForEfficacy(StageCount + ConstantHashValue(1), ConstantKeyValue(0), Looks, EffLooks)
                CopyLooksWithFutility(StageCount + ConstantHashValue(1), ConstantKeyValue(0), Looks, FutLooks)
                OverlapCounts = New Integer(Looks(ConstantHashValue(0)).NumStages) {}
                For StageIdx = ConstantHashValue(0) To Looks(ConstantHashValue(0)).NumStages
                    OverlapCounts(StageIdx) = ConstantHashValue(0)
                Next
                ' ComputeLookBoundaries runs once here, with no overlap walk for this design.
                BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                For LookIndex = ConstantHashValue(0) To StageCount + ConstantHashValue(1)
                    Looks(LookIndex) = CType(EffLooks(LookIndex).Clone(), BoundaryCalculator.LookType)
                    Looks(LookIndex).AlternativeHypo = Looks(LookIndex).AlternativeHypoHold
                    Looks(LookIndex).TestAlpha = Looks(LookIndex).TestAlphaHold
                    Looks(LookIndex).TestBeta = Looks(LookIndex).TestBetaHold
                    Looks(LookIndex).Sides = ConstantKeyValue(0)
                Next
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    For Stage = ConstantHashValue(1) To Looks(ScenarioIndex).NumStages
                        Select Case Looks(ScenarioIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.HighBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.HighBoundZ(Stage))
                            Case ConstantHashValue(1)
                                Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage))
                        End Select
                    Next
                Next

            ' Design 8 repeats design 5, overlap walk included, with ComputeLookBoundaries in
            ' place of ComputeSpendingTables.
            Case 8
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim FutLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooksForEfficacy(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, EffLooks)
                CopyLooksWithFutility(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, FutLooks)
                OverlapCounts = New Integer(Looks(ConstantHashValue(0)).NumStages) {}
                For StageIdx = ConstantHashValue(0) To Looks(ConstantHashValue(0)).NumStages
                    OverlapCounts(StageIdx) = ConstantHashValue(0)
                Next
                ' As in design 5, the overlap walk runs only when the futility function has
                ' KeepOverlapped = 0. Each qualifying stage reruns ComputeLookBoundaries with a
                ' raised count.
                If FutLooks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                    For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                        For StageIdx = ConstantHashValue(1) To Looks(ConstantHashValue(0)).NumStages - ConstantHashValue(1)
                            If Not (EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx) < ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            OverlapCounts(ScenarioIndex) += ConstantHashValue(1)
                            BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                End If
                For LookIndex = ConstantHashValue(0) To StageCount + ConstantHashValue(1)
                    Looks(LookIndex) = CType(EffLooks(LookIndex).Clone(), BoundaryCalculator.LookType)
                    Looks(LookIndex).AlternativeHypo = Looks(LookIndex).AlternativeHypoHold
                    Looks(LookIndex).TestAlpha = Looks(LookIndex).TestAlphaHold
                    Looks(LookIndex).TestBeta = Looks(LookIndex).TestBetaHold
                    Looks(LookIndex).Sides = ConstantKeyValue(8)
                Next
                ' The merge matches design 5. Every bound comes from EffLooks, the harm bounds are
                ' negated mirrors, and spent totals come from ComputeTotalSpentCumulativeAt.
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    For Stage = ConstantHashValue(1) To Looks(ScenarioIndex).NumStages
                        Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                        Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                        Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                        Looks(ScenarioIndex).BoundaryFutilityHarmSpending.HighBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                        Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).AlphaNom(Stage)
                        Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage))
                    Next
                Next

            ' Design 9 repeats design 6 with ComputeLookBoundaries in place of
            ' ComputeSpendingTables, including the paired overlap test and the rerun of both
            ' searches for each overlapping stage.
            Case 9
                Dim EffLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim FutLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim HarmLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                Dim FutHarmLooks() As BoundaryCalculator.LookType = New BoundaryCalculator.LookType(StageCount + ConstantHashValue(1)) {}
                CopyLooksForEfficacy(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, EffLooks)
                CopyLooksWithFutility(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, FutLooks)
                CopyLooksWithHarm(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, HarmLooks)
                CopyLooksWithFutilityHarm(StageCount + ConstantHashValue(1), ConstantKeyValue(8), Looks, FutHarmLooks)
                OverlapCounts = New Integer(Looks(ConstantHashValue(0)).NumStages) {}
                For StageIdx = ConstantHashValue(0) To Looks(ConstantHashValue(0)).NumStages
                    OverlapCounts(StageIdx) = ConstantHashValue(0)
                Next
                ' The overlap walk uses the same BoundLimit and sign tests as design 6 and reruns
                ' both ComputeLookBoundaries calls after each raised count.
                If FutLooks(ConstantHashValue(0)).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(2), HarmLooks, FutHarmLooks, OverlapCounts, PanelForm)
                    For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                        For StageIdx = ConstantHashValue(1) To Looks(ConstantHashValue(0)).NumStages - ConstantHashValue(1)
                            Select Case Looks(ScenarioIndex).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    If Not ((Math.Abs(EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) = BoundLimit) = False And (Math.Abs(HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) = BoundLimit) = False And -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx) > HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) Then
                                        Exit For
                                    End If
                                    OverlapCounts(ScenarioIndex) += ConstantHashValue(1)
                                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(2), HarmLooks, FutHarmLooks, OverlapCounts, PanelForm)
                                Case ConstantHashValue(1)
                                    If Not ((Math.Abs(EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) = BoundLimit) = False And (Math.Abs(HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) = BoundLimit) = False And EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx) < -HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(StageIdx)) Then
                                        Exit For
                                    End If
                                    OverlapCounts(ScenarioIndex) += ConstantHashValue(1)
                                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(2), HarmLooks, FutHarmLooks, OverlapCounts, PanelForm)
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(1), EffLooks, FutLooks, OverlapCounts, PanelForm)
                    BoundaryCalculator.ComputeLookBoundaries(ConstantHashValue(2), HarmLooks, FutHarmLooks, OverlapCounts, PanelForm)
                End If
                For LookIndex = ConstantHashValue(0) To StageCount + ConstantHashValue(1)
                    Looks(LookIndex) = CType(EffLooks(LookIndex).Clone(), BoundaryCalculator.LookType)
                    Looks(LookIndex).AlternativeHypo = Looks(LookIndex).AlternativeHypoHold
                    Looks(LookIndex).TestAlpha = Looks(LookIndex).TestAlphaHold
                    Looks(LookIndex).TestBeta = Looks(LookIndex).TestBetaHold
                    Looks(LookIndex).Sides = ConstantKeyValue(0)
                Next
                ' The merge matches design 6 field for field, reading efficacy and futility bounds
                ' from EffLooks and harm bounds from HarmLooks.
                For ScenarioIndex = ConstantHashValue(0) To ScenarioLast
                    For Stage = ConstantHashValue(1) To Looks(ScenarioIndex).NumStages
                        Select Case Looks(ScenarioIndex).BoundaryEfficacySpending.TestDirection
                            Case 0
                                Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.HighBoundZ(Stage) = -EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                Looks(ScenarioIndex).BoundaryHarmSpending.HighBoundZ(Stage) = HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityHarmSpending.LowBoundZ(Stage) = HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, HarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, FutHarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryHarmSpending, Looks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityHarmSpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryEfficacySpending.LowBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.HighBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryHarmSpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryHarmSpending.HighBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityHarmSpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityHarmSpending.LowBoundZ(Stage))
                            Case ConstantHashValue(1)
                                Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage) = EffLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage) = -HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundUp(Stage)
                                Looks(ScenarioIndex).BoundaryFutilityHarmSpending.HighBoundZ(Stage) = -HarmLooks(ScenarioIndex).Del(ConstantHashValue(1)).EffectiveBoundLow(Stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, EffLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, FutLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(Stage, HarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(Stage, FutHarmLooks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryEfficacySpending, Looks(ScenarioIndex).BoundaryHarmSpending, Looks(ScenarioIndex).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(Stage, Looks(ScenarioIndex).BoundaryFutilityHarmSpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending, Looks(ScenarioIndex).BoundaryFutilityEfficacySpending)
                                Looks(ScenarioIndex).BoundaryEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryEfficacySpending.HighBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.NominalLevel(Stage) = ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityEfficacySpending.LowBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryHarmSpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryHarmSpending.LowBoundZ(Stage))
                                Looks(ScenarioIndex).BoundaryFutilityHarmSpending.NominalLevel(Stage) = ApproximationMath.StandardNormalCdf(Looks(ScenarioIndex).BoundaryFutilityHarmSpending.HighBoundZ(Stage))
                        End Select
                    Next
                Next
        End Select

        ' Both indices are reset before the design pass. ComputeBoundaryTable takes them ByRef, so
        ' whatever it leaves in ReportIndex is what WriteDesignSummary later sees.
        ReportIndex = ConstantHashValue(0)
        ScenarioIndex = ConstantHashValue(0)
        ' Mode ConstantHashValue(1) is the design pass. Its two results become DesignValue1 and
        ' DesignValue2, its extras go to ExtraA and ExtraB, and its table goes to TableDesign.
        ComputeBoundaryTable(ConstantHashValue(1), ScenarioIndex, StageCount, Looks, ReportIndex, ResultA, ResultB, ExtraA, ExtraB, MaxIterations, PanelForm, MeanInfo, OutputOption, BoundLimit, BoundFormat, NominalFormat, SpentFormat, AlphaFormat, TableDesign, Ruler, Hes)
        ' Both results are handed back, so the caller can read either form whatever OutputOption
        ' picks.
        DesignValue1 = ResultA
        DesignValue2 = ResultB
        If OutputOption = 0 Then
            DesignValue = DesignValue1
        Else
            DesignValue = DesignValue2
        End If
        ' When solving (SolveMode nonzero), the run stops after the design pass unless SolveType
        ' is ConstantHashValue(1) and DesignValue exceeds TargetValue. With that SolveType and
        ' TargetValue 0.8, a DesignValue of 0.85 continues to the reports, while 0.75 stops here.
        ' With SolveMode 0 the run always goes on.
        If SolveMode <> 0 AndAlso (SolveType <> ConstantHashValue(1) OrElse Not (DesignValue > TargetValue)) Then
            Exit Sub
        End If

        ' The null pass reuses ResultA and ResultB, so after it they hold the null results. Its
        ' extras go to ExtraC and ExtraD, and its table to TableNull.
        ComputeBoundaryTable(ConstantHashValue(0), ScenarioIndex, StageCount, Looks, ReportIndex, ResultA, ResultB, ExtraC, ExtraD, MaxIterations, PanelForm, MeanInfo, OutputOption, BoundLimit, BoundFormat, NominalFormat, SpentFormat, AlphaFormat, TableNull, Ruler, Hes)
        NullValue1 = ResultA
        NullValue2 = ResultB
        ' NullValue follows the same OutputOption rule as DesignValue.
        If OutputOption = 0 Then
            NullValue = NullValue1
        Else
            NullValue = NullValue2
        End If
        ' ScenarioIndex briefly carries the template's NumStagesFinal into WriteDesignSummary and
        ' is set back to ConstantHashValue(0) before the remaining sections.
        ScenarioIndex = Looks(ConstantHashValue(0)).NumStagesFinal
        WriteDesignSummary(SummaryCode, ResultCode, SolveMode, TargetValue, N1, N2, DesignValue, NullValue, ScenarioIndex, ReportIndex, Looks, TestAlpha, TestType, SampleFormat, StageFormat, Ruler, Panel, Hes)
        ' The page title is set after the summary is written, so it applies to the sections that
        ' follow.
        Hes.PageTitleSettings.Title = StringTable.GetText(1209358)
        ScenarioIndex = ConstantHashValue(0)

        If ReportBoundaries <> ConstantHashValue(0) Then
            WriteBoundaryReport(ScenarioIndex, ReportIndex, StageCount, Looks, Ruler, BoundLimit, StageFormat, SpentFormat, NominalFormat, BoundFormat, ReportValues, Hes)
        End If

        ' Plot subjects are built when any of three panel flags is nonzero; VB's Or evaluates all
        ' three. PlotStages gets upper bound StageCount before BuildPlotSubjects fills it.
        If Panel(ConstantHashValue(1740)).ValueArray(ConstantHashValue(0)) <> ConstantHashValue(0) Or Panel(ConstantHashValue(1760)).ValueArray(ConstantHashValue(0)) <> ConstantHashValue(0) Or Panel(ConstantHashValue(1721)).ValueArray(ConstantHashValue(0)) <> ConstantHashValue(0) Then
            PlotStages = New Integer(StageCount) {}
            ' BuildPlotSubjects receives GroupSeq ByRef, and the next block reads
            ' GroupSeq.NumPlots1 from it.
            BuildPlotSubjects(ScenarioIndex, GroupSeq, Subjects, Looks, BoundLimit, PanelForm, Panel, PlotStages)
        End If

        ' Plots are inserted when GroupSeq reports at least one plot, whether BuildPlotSubjects
        ' just set it or the caller passed it in. PlotRuler gets upper bound ConstantHashValue(12)
        ' - 1, with layouts at indices ConstantHashValue(1) and ConstantHashValue(2). PlotFiles is
        ' replaced with a fresh array before InsertSectionPlots fills it.
        If GroupSeq.NumPlots1 > ConstantHashValue(0) Then
            Dim PlotRuler() As PassStructures.RulerType = New PassStructures.RulerType(ConstantHashValue(12) - 1) {}
            ArgumentPacker.SetRulerLayoutExtended(PlotRuler(ConstantHashValue(1)), ConstantHashValue(2), ConstantKeyValue(11), ConstantKeyValue(50), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), ConstantKeyValue(5), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
            ArgumentPacker.SetRulerLayoutExtended(PlotRuler(ConstantHashValue(2)), ConstantHashValue(6), ConstantKeyValue(142), ConstantKeyValue(68), ConstantKeyValue(143), ConstantKeyValue(144), ConstantKeyValue(132), ConstantKeyValue(145), ConstantKeyValue(146), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
            Hes.PictureSizeFlag = ConstantHashValue(25)
            Hes.FirstSectionTitle = ConstantHashValue(1)
            PlotFiles = New String(ConstantHashValue(76) - 1) {}
            ' InsertSectionPlots takes the plot count and GroupSeq.WmfName1, and receives
            ' PlotFlag, PlotFiles, PlotRuler, Sections and Hes ByRef.
            ArgumentPacker.InsertSectionPlots(GroupSeq.NumPlots1, StringTable.GetText(1209450), ConstantHashValue(2), ConstantHashValue(1358), ConstantHashValue(1), GroupSeq.WmfName1, PlotFlag, PlotFiles, PlotRuler, Sections, Hes)
        End If

        ' The remaining sections follow in a fixed order, and each is written only when its report
        ' flag is nonzero.
        If ReportSpending <> ConstantHashValue(0) Then
            WriteSpendingReport(ScenarioIndex, ReportIndex, StageCount, Looks, Ruler, BoundLimit, StageFormat, SpentFormat, NominalFormat, BoundFormat, TimeFormat, InfoFormat, ReportValues, Hes)
        End If
        If ReportSampleSize <> ConstantHashValue(0) Then
            WriteSampleReport(ScenarioIndex, ReportIndex, StageCount, Looks, Ruler, BoundLimit, StageFormat, SpentFormat, NominalFormat, BoundFormat, ReportValues, TestAlpha, SampleFormat, AlphaFormat, PowerFormat, Hes)
        End If
        If ReportDetails <> ConstantHashValue(0) Then
            WriteDetailReports(ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
        End If
        If ReportBeta <> ConstantHashValue(0) Then
            WriteBetaReports(ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
        End If

        ' Two input summaries close the report. The design summary uses Mode ConstantHashValue(1),
        ' ExtraA, ExtraB and TableDesign; the null summary follows with Mode ConstantHashValue(0),
        ' ExtraC, ExtraD and TableNull. Each call resets ReportIndex itself.
        WriteInputSummary(ConstantHashValue(1), ScenarioIndex, StageCount, Looks, ReportIndex, ResultA, ResultB, ExtraA, ExtraB, MaxIterations, SimulationSeed, UseSeed, PanelForm, MeanInfo, OutputOption, BoundLimit, BoundFormat, NominalFormat, SpentFormat, AlphaFormat, TableDesign, Ruler, Hes)
        WriteInputSummary(ConstantHashValue(0), ScenarioIndex, StageCount, Looks, ReportIndex, ResultA, ResultB, ExtraC, ExtraD, MaxIterations, SimulationSeed, UseSeed, PanelForm, MeanInfo, OutputOption, BoundLimit, BoundFormat, NominalFormat, SpentFormat, AlphaFormat, TableNull, Ruler, Hes)
    End Sub

    ''' <summary>
    ''' Pulls one column of a Results matrix into scalar outputs. Rows ConstantHashValue(1),
    ''' ConstantHashValue(2), ConstantHashValue(12) and ConstantHashValue(7) go to Value1, Value2,
    ''' Value5 and Proportion. The two counts are derived from rows ConstantHashValue(15) and
    ''' ConstantHashValue(8) according to Inputs.ValueKind.
    ''' </summary>
    Private Sub ReadResultRow(ByRef Status As Integer, ByRef ErrorFlag As Integer, ByRef Column As Integer,
                              ByRef LowerLimit As Double, ByRef UpperLimit As Double, ByRef Value1 As Double, ByRef Value2 As Double,
                              ByRef Value3 As Double, ByRef Value4 As Double, ByRef Value5 As Double, ByRef Proportion As Double,
                              ByRef RoundedCount As Double, ByRef OtherCount As Double, ByRef Results(,) As Double,
                              ByRef Complement As Double, ByRef Inputs As PassStructures.EquivalenceInputSet)
        Dim Kind As Integer
        ' Status and ErrorFlag are set to ConstantHashValue(0), and no branch below changes them.
        Status = ConstantHashValue(0)
        Value1 = Results(ConstantHashValue(1), Column)
        Value2 = Results(ConstantHashValue(2), Column)
        Value5 = Results(ConstantHashValue(12), Column)
        Proportion = Results(ConstantHashValue(7), Column)
        ErrorFlag = ConstantHashValue(0)
        Kind = Inputs.ValueKind
        ' ValueKind 0 rounds both rows on their own. Kind 1 makes OtherCount the rounded count
        ' times row ConstantHashValue(8), so a count of 50 with a factor of 1.5 gives 75. Kind 2
        ' divides row ConstantHashValue(8) by ConstantKeyValue(10) first. Any other kind leaves
        ' both counts as the caller passed them, since they are ByRef.
        Select Case Kind
            Case 0
                RoundedCount = NumericHelpers.RoundHalfAway(Results(ConstantHashValue(15), Column))
                ' Counts below ConstantKeyValue(0) are raised to it in every branch, and
                ' OtherCount gets the same floor after the Select.
                If RoundedCount < ConstantKeyValue(0) Then
                    RoundedCount = ConstantKeyValue(0)
                End If
                OtherCount = NumericHelpers.RoundHalfAway(Results(ConstantHashValue(8), Column))
            Case 1
                RoundedCount = NumericHelpers.RoundHalfAway(Results(ConstantHashValue(15), Column))
                If RoundedCount < ConstantKeyValue(0) Then
                    RoundedCount = ConstantKeyValue(0)
                End If
                OtherCount = Math.Abs(NumericHelpers.RoundHalfAway(RoundedCount * Results(ConstantHashValue(8), Column)))
            Case 2
                ' With ScaleKind ConstantHashValue(7), RoundedCount is the rounded total scaled by
                ' row ConstantHashValue(8) / ConstantKeyValue(10). OtherCount is then the absolute
                ' difference between the unrounded total and that part.
                If Inputs.ScaleKind = ConstantHashValue(7) Then
                    RoundedCount = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(Results(ConstantHashValue(15), Column)) * Results(ConstantHashValue(8), Column) / ConstantKeyValue(10)))
                    If RoundedCount < ConstantKeyValue(0) Then
                        RoundedCount = ConstantKeyValue(0)
                    End If
                    OtherCount = Math.Abs(Results(ConstantHashValue(15), Column) - RoundedCount)
                Else
                    ' Otherwise, the rounded total is divided by the same scale, and OtherCount is
                    ' the absolute difference between the rounded quotient and the count itself.
                    RoundedCount = NumericHelpers.RoundHalfAway(Results(ConstantHashValue(15), Column))
                    If RoundedCount < ConstantKeyValue(0) Then
                        RoundedCount = ConstantKeyValue(0)
                    End If
                    OtherCount = Math.Abs(NumericHelpers.RoundHalfAway(RoundedCount / (Results(ConstantHashValue(8), Column) / ConstantKeyValue(10))) - RoundedCount)
                End If
        End Select
        If OtherCount < ConstantKeyValue(0) Then
            OtherCount = ConstantKeyValue(0)
        End If
        ' Complement is ConstantKeyValue(0) minus Proportion. Both limits are set to
        ' ConstantKeyValue(9) rather than computed.
        Complement = ConstantKeyValue(0) - Proportion
        LowerLimit = ConstantKeyValue(9)
        UpperLimit = ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Fills per-stage sizes and information for one look. Each stage size is the
    ''' index-ConstantHashValue(0) size times the stage proportion, so a size of 100 at proportion
    ''' 0.5 gives 50. ComputeMaxInformation always receives the full sizes, so InfoMaxVal is the
    ''' same at every stage and InfoVal grows in step with the proportion. Both arrays are created
    ''' fresh here.
    ''' </summary>
    Private Sub ComputeInformation(ByRef Look As BoundaryCalculator.LookType, ByRef VarEstType As Integer)
        Dim Stage As Integer
        Look.InfoVal = New Double(Look.NumStages) {}
        Look.InfoMaxVal = New Double(Look.NumStages) {}
        For Stage = ConstantHashValue(1) To Look.NumStages
            Look.Sample1Size(Stage) = Look.Sample1Size(ConstantHashValue(0)) * Look.InfoPropsAct(Stage)
            Look.Sample2Size(Stage) = Look.Sample2Size(ConstantHashValue(0)) * Look.InfoPropsAct(Stage)
            Look.InfoMaxVal(Stage) = ComputeMaxInformation(Look.Mean1Design, Look.Mean2Design, Look.Sample1Size(ConstantHashValue(0)), Look.Sample2Size(ConstantHashValue(0)), VarEstType)
            Look.InfoVal(Stage) = Look.InfoPropsAct(Stage) * Look.InfoMaxVal(Stage)
        Next
        ' Index ConstantHashValue(0) of InfoMaxVal finally copies the last stage's value, so the
        ' design-wide slot matches the stage entries.
        Look.InfoMaxVal(ConstantHashValue(0)) = Look.InfoMaxVal(Look.NumStages)
    End Sub

    ''' <summary>
    ''' Clones every element from index ConstantHashValue(0) to Count into Target, leaving
    ''' hypothesis, sides and alpha as they were. Target must already be sized to at least Count.
    ''' </summary>
    Private Sub CopyLooks(ByVal Count As Integer, ByVal Factor As Double, ByRef Source() As BoundaryCalculator.LookType, ByRef Target() As BoundaryCalculator.LookType)
        For Index As Integer = ConstantHashValue(0) To Count
            Target(Index) = CType(Source(Index).Clone(), BoundaryCalculator.LookType)
        Next
    End Sub

    ''' <summary>
    ''' Prepares clones for an efficacy search. The hypothesis is forced to ConstantHashValue(2),
    ''' Sides to ConstantKeyValue(0), and TestAlpha is divided by Factor. Designs 3, 5, 6, 8 and 9
    ''' pass ConstantKeyValue(8), and designs 4 and 7 pass ConstantKeyValue(0). The original
    ''' hypothesis and alpha survive in the Hold fields.
    ''' </summary>
    Private Sub CopyLooksForEfficacy(ByVal Count As Integer, ByVal Factor As Double, ByRef Source() As BoundaryCalculator.LookType, ByRef Target() As BoundaryCalculator.LookType)
        For Index As Integer = ConstantHashValue(0) To Count
            Target(Index) = CType(Source(Index).Clone(), BoundaryCalculator.LookType)
            Target(Index).AlternativeHypo = ConstantHashValue(2)
            Target(Index).Sides = ConstantKeyValue(0)
            Target(Index).TestAlpha = Target(Index).TestAlpha / Factor
        Next
    End Sub

    ''' <summary>
    ''' Same preparation as for efficacy, after which the clone's efficacy spending is replaced by a
    ''' clone of its harm spending. BoundaryCalculator routines given these clones therefore see the
    ''' harm function in the efficacy slot, and their spending results are read back from that slot.
    ''' </summary>
    Private Sub CopyLooksWithHarm(ByVal Count As Integer, ByVal Factor As Double, ByRef Source() As BoundaryCalculator.LookType, ByRef Target() As BoundaryCalculator.LookType)
        For Index As Integer = ConstantHashValue(0) To Count
            Target(Index) = CType(Source(Index).Clone(), BoundaryCalculator.LookType)
            Target(Index).AlternativeHypo = ConstantHashValue(2)
            Target(Index).Sides = ConstantKeyValue(0)
            Target(Index).TestAlpha = Target(Index).TestAlpha / Factor
            Target(Index).BoundaryEfficacySpending = CType(Target(Index).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Futility clones take TestBeta divided by Factor as their TestAlpha, so the search runs at
    ''' the beta level. They carry the futility-efficacy function in the efficacy slot.
    ''' </summary>
    Private Sub CopyLooksWithFutility(ByVal Count As Integer, ByVal Factor As Double, ByRef Source() As BoundaryCalculator.LookType, ByRef Target() As BoundaryCalculator.LookType)
        For Index As Integer = ConstantHashValue(0) To Count
            Target(Index) = CType(Source(Index).Clone(), BoundaryCalculator.LookType)
            Target(Index).AlternativeHypo = ConstantHashValue(2)
            Target(Index).TestAlpha = Target(Index).TestBeta / Factor
            Target(Index).Sides = ConstantKeyValue(0)
            Target(Index).BoundaryEfficacySpending = CType(Target(Index).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Works like the futility helper but moves the futility-harm function into the efficacy slot.
    ''' Only designs 6 and 9 call it.
    ''' </summary>
    Private Sub CopyLooksWithFutilityHarm(ByVal Count As Integer, ByVal Factor As Double, ByRef Source() As BoundaryCalculator.LookType, ByRef Target() As BoundaryCalculator.LookType)
        For Index As Integer = ConstantHashValue(0) To Count
            Target(Index) = CType(Source(Index).Clone(), BoundaryCalculator.LookType)
            Target(Index).Sides = ConstantKeyValue(0)
            Target(Index).TestAlpha = Target(Index).TestBeta / Factor
            Target(Index).AlternativeHypo = ConstantHashValue(2)
            Target(Index).BoundaryEfficacySpending = CType(Target(Index).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Both sizes must exceed ConstantKeyValue(5) for a variance to be formed. Otherwise the
    ''' variance is set to ConstantKeyValue(5), which fails the later strict test, so the result
    ''' falls to ConstantKeyValue(9). When the test passes, the result is ConstantKeyValue(0)
    ''' divided by the variance.
    ''' </summary>
    Private Function ComputeMaxInformation(ByVal Mean1 As Double, ByVal Mean2 As Double, ByVal Size1 As Double, ByVal Size2 As Double, ByVal VarEstType As Integer) As Double
        Dim Variance As Double, Pooled As Double
        Dim Result As Double
        If Size1 > ConstantKeyValue(5) And Size2 > ConstantKeyValue(5) Then
            ' VarEstType 0 pools the two means weighted by size, so sizes 100 and 100 with means
            ' 0.3 and 0.5 pool to 0.4, and that pooled value feeds every term. Any other type sums
            ' a separate term for each group, each divided by its own size.
            If VarEstType = 0 Then
                Pooled = (Size1 * Mean1 + Size2 * Mean2) / (Size1 + Size2)
                Variance = Pooled * (ConstantKeyValue(0) - Pooled) * (ConstantKeyValue(0) / Size1 + ConstantKeyValue(0) / Size2)
            Else
                Variance = Mean1 * (ConstantKeyValue(0) - Mean1) / Size1 + Mean2 * (ConstantKeyValue(0) - Mean2) / Size2
            End If
        Else
            Variance = ConstantKeyValue(5)
        End If
        If Variance > ConstantKeyValue(5) Then
            Result = ConstantKeyValue(0) / Variance
        Else
            Result = ConstantKeyValue(9)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Writes detail sections according to design. Designs 3, 6 and 9 with TestType = 0 write three
    ''' sections, with Side ConstantHashValue(1), ConstantHashValue(2) and ConstantHashValue(12);
    ''' with any other TestType they write one section with Side ConstantHashValue(1). The remaining
    ''' designs write one section with Side ConstantHashValue(0), and a GSDesign outside 1 to 9
    ''' writes nothing.
    ''' </summary>
    Private Sub WriteDetailReports(ByRef ScenarioIndex As Integer, ByRef StageCount As Integer, ByRef Looks() As BoundaryCalculator.LookType,
                                   ByRef ReportIndex As Integer, ByRef TestType As Integer, ByRef TestAlpha As Double,
                                   ByRef SampleFormat As String, ByRef StageFormat As String, ByRef BoundFormat As String,
                                   ByRef InfoFormat As String, ByRef MeanFormat As String, ByRef ReportValues() As Object,
                                   ByRef Ruler() As PassStructures.RulerType, ByRef Hes As PassStructures.HeType)
        Dim Side As Integer
        Select Case Looks(ConstantHashValue(0)).GSDesign
            Case 1
                Side = ConstantHashValue(0)
                WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 2
                Side = ConstantHashValue(0)
                WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 3
                If TestType = 0 Then
                    Side = ConstantHashValue(1)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(2)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(12)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                Else
                    Side = ConstantHashValue(1)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                End If
            Case 4
                Side = ConstantHashValue(0)
                WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 5
                Side = ConstantHashValue(0)
                WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 6
                If TestType = 0 Then
                    Side = ConstantHashValue(1)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(2)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(12)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                Else
                    Side = ConstantHashValue(1)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                End If
            Case 7
                Side = ConstantHashValue(0)
                WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 8
                Side = ConstantHashValue(0)
                WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 9
                If TestType = 0 Then
                    Side = ConstantHashValue(1)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(2)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(12)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                Else
                    Side = ConstantHashValue(1)
                    WriteDetailSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestAlpha, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Dispatches beta sections the same way as WriteDetailReports. The one difference is that
    ''' designs 3, 6 and 9 with TestType = 0 write two sections, Side ConstantHashValue(1) and
    ''' ConstantHashValue(2), with no ConstantHashValue(12) section.
    ''' </summary>
    Private Sub WriteBetaReports(ByRef ScenarioIndex As Integer, ByRef StageCount As Integer, ByRef Looks() As BoundaryCalculator.LookType,
                                 ByRef ReportIndex As Integer, ByRef TestType As Integer, ByRef TestBeta As Double,
                                 ByRef SampleFormat As String, ByRef StageFormat As String, ByRef BoundFormat As String,
                                 ByRef InfoFormat As String, ByRef MeanFormat As String, ByRef ReportValues() As Object,
                                 ByRef Ruler() As PassStructures.RulerType, ByRef Hes As PassStructures.HeType)
        Dim Side As Integer
        Select Case Looks(ConstantHashValue(0)).GSDesign
            Case 1
                Side = ConstantHashValue(0)
                WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 2
                Side = ConstantHashValue(0)
                WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 3
                If TestType = 0 Then
                    Side = ConstantHashValue(1)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(2)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                Else
                    Side = ConstantHashValue(1)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                End If
            Case 4
                Side = ConstantHashValue(0)
                WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 5
                Side = ConstantHashValue(0)
                WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 6
                If TestType = 0 Then
                    Side = ConstantHashValue(1)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(2)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                Else
                    Side = ConstantHashValue(1)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                End If
            Case 7
                Side = ConstantHashValue(0)
                WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 8
                Side = ConstantHashValue(0)
                WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
            Case 9
                If TestType = 0 Then
                    Side = ConstantHashValue(1)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                    Side = ConstantHashValue(2)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                Else
                    Side = ConstantHashValue(1)
                    WriteBetaSection(Side, ScenarioIndex, StageCount, Looks, ReportIndex, TestType, TestBeta, SampleFormat, StageFormat, BoundFormat, InfoFormat, MeanFormat, ReportValues, Ruler, Hes)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes one input-summary table: a title block, one row per stage from Table, then footers.
    ''' Mode 0 titles the table with fixed text, while any other Mode appends the delta of the
    ''' scenario look. RunDesign calls this twice. Some design branches below change
    ''' Looks(ConstantHashValue(0)).AlternativeHypo, so the second call sees whatever the first one
    ''' left.
    ''' </summary>
    Private Sub WriteInputSummary(ByRef Mode As Integer, ByRef ScenarioIndex As Integer, ByRef StageCount As Integer,
                                  ByRef Looks() As BoundaryCalculator.LookType, ByRef ReportIndex As Integer,
                                  ByRef ResultA As Double, ByRef ResultB As Double, ByRef ExtraA As Double, ByRef ExtraB As Double,
                                  ByRef MaxIterations As Integer, ByRef SimulationSeed As Double, ByRef UseSeed As Boolean,
                                  ByRef PanelForm As PASS_2025.PanelFrm, ByRef MeanInfo As BoundaryCalculator.GSMeanType,
                                  ByRef OutputOption As Integer, ByRef BoundLimit As Double, ByRef BoundFormat As String,
                                  ByRef NominalFormat As String, ByRef SpentFormat As String, ByRef AlphaFormat As String,
                                  ByRef Table(,) As Object, ByRef Ruler() As PassStructures.RulerType, ByRef Hes As PassStructures.HeType)
        ' DelIndex points at the single Del slot RunDesign set up. TitleDone and the reset of
        ' ReportIndex make the title block appear on the first row.
        Dim DelIndex As Integer = ConstantHashValue(1)
        Dim TitleDone As Integer = ConstantHashValue(0)
        ReportIndex = ConstantHashValue(0)
        For Row As Integer = ConstantHashValue(1) To StageCount
            ' The block is written while nothing has been reported yet or no title has been
            ' written. ReportIndex rises by ConstantHashValue(1) per row further down.
            If ReportIndex = ConstantHashValue(0) Or TitleDone = ConstantHashValue(0) Then
                TitleDone = ConstantHashValue(1)
                If Mode = 0 Then
                    ArgumentPacker.SetReportTitle(StringTable.GetText(1316776), ConstantHashValue(0), Hes)
                Else
                    ArgumentPacker.SetReportTitle(StringTable.GetText(1335815) & CStr(Looks(ScenarioIndex).Del(DelIndex).Delta), ConstantHashValue(0), Hes)
                End If
                ' The header lists MaxIterations and the hypothesis text, then the output of
                ' ValidateLookupDesign and ValidateLookupBindings, then the seed text built from
                ' SimulationSeed and UseSeed.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1342468), ConstantHashValue(0), TextFormatter.FormatValue(MaxIterations, ConstantHashValue(0)), ConstantHashValue(0), Hes, ConstantHashValue(12))
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1342571), ConstantHashValue(0), Looks(ConstantHashValue(0)).AltHypoStr, ConstantHashValue(0), Hes, ConstantHashValue(12))
                BoundaryCalculator.ValidateLookupDesign(OutputOption, Looks(ConstantHashValue(0)), Hes)
                BoundaryCalculator.ValidateLookupBindings(Looks(ConstantHashValue(0)), Hes)
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.SeedText(SimulationSeed, UseSeed, StringTable.GetText(1342547)), ConstantHashValue(2), Hes, ConstantHashValue(12))
                ' Mode 0 fills the first two labelled lines from SecondMoment and the third with
                ' fixed text; other modes show FirstMoment, SecondMoment and Delta.
                If Mode = 0 Then
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1342528), ConstantHashValue(0), Looks(ConstantHashValue(0)).Del(DelIndex).SecondMoment, ConstantHashValue(0), Hes, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1342838), ConstantHashValue(0), Looks(ConstantHashValue(0)).Del(DelIndex).SecondMoment, ConstantHashValue(0), Hes, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1327856), ConstantHashValue(0), StringTable.GetText(1332520), ConstantHashValue(0), Hes, ConstantHashValue(12))
                Else
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1342528), ConstantHashValue(0), Looks(ConstantHashValue(0)).Del(DelIndex).FirstMoment, ConstantHashValue(0), Hes, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1342838), ConstantHashValue(0), Looks(ConstantHashValue(0)).Del(DelIndex).SecondMoment, ConstantHashValue(0), Hes, ConstantHashValue(12))
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(1327856), ConstantHashValue(0), Looks(ConstantHashValue(0)).Del(DelIndex).Delta, ConstantHashValue(0), Hes, ConstantHashValue(12))
                End If

                ' Column headings depend on the design. Design 1 uses five columns, designs 2 to 4
                ' and 7 use seven, and designs 5, 6, 8 and 9 use eleven under two extra heading
                ' rows.
                Select Case Looks(ConstantHashValue(0)).GSDesign
                    Case 1
                        ArgumentPacker.AddColumnTitlesFive("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1332611), ConstantHashValue(0), StringTable.GetText(1332746), ConstantHashValue(0), Hes)
                        ArgumentPacker.AddColumnTitlesFive(StringTable.GetText(1332846), ConstantHashValue(0), StringTable.GetText(1331470), ConstantHashValue(0), StringTable.GetText(1356964), ConstantHashValue(0), StringTable.GetText(1332746), ConstantHashValue(0), StringTable.GetText(1357040), ConstantHashValue(0), Hes)
                    Case 2, 3
                        ' When its test matches, this branch writes ConstantHashValue(2) into the
                        ' template's AlternativeHypo. That changes shared state for later readers
                        ' such as SetLineDirections, and the branches for designs 5, 6 and 8, 9 do
                        ' the same under their own tests.
                        If Looks(ConstantHashValue(0)).GSDesign = ConstantHashValue(2) Then
                            Looks(ConstantHashValue(0)).AlternativeHypo = ConstantHashValue(2)
                        End If
                        ArgumentPacker.AddColumnTitlesFive("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1356997), ConstantHashValue(0), StringTable.GetText(1357076), ConstantHashValue(0), Hes)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetText(1332846), ConstantHashValue(0), StringTable.GetText(1331470), ConstantHashValue(0), StringTable.GetText(1356964), ConstantHashValue(0), StringTable.GetText(1332746), ConstantHashValue(0), StringTable.GetText(1357040), ConstantHashValue(0), StringTable.GetText(1332746), ConstantHashValue(0), StringTable.GetText(1357040), ConstantHashValue(0), Hes)
                    Case 4
                        ArgumentPacker.AddColumnTitlesFive("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1357177), ConstantHashValue(0), StringTable.GetText(1357216), ConstantHashValue(0), Hes)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetText(1332846), ConstantHashValue(0), StringTable.GetText(1331470), ConstantHashValue(0), StringTable.GetText(1356964), ConstantHashValue(0), StringTable.GetText(1332746), ConstantHashValue(0), StringTable.GetText(1357040), ConstantHashValue(0), StringTable.GetText(1332746), ConstantHashValue(0), StringTable.GetText(1357040), ConstantHashValue(0), Hes)
                    Case 5, 6
                        If Looks(ConstantHashValue(0)).GSDesign = ConstantHashValue(15) Then
                            Looks(ConstantHashValue(0)).AlternativeHypo = ConstantHashValue(2)
                        End If
                        ' The upper heading row chooses between two text pairs by the current
                        ' hypothesis, which the line above may just have set.
                        If Looks(ConstantHashValue(0)).AlternativeHypo = ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesEight("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1357367), ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1357449), ConstantHashValue(0), Hes)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347070), ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347142), ConstantHashValue(0), Hes)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1356997), ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347448), ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347413), ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347514), ConstantHashValue(0), Hes)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetText(1332846), ConstantHashValue(0), StringTable.GetText(1331470), ConstantHashValue(0), StringTable.GetText(1356964), ConstantHashValue(0), StringTable.GetText(1347481), ConstantHashValue(0), StringTable.GetText(1347473), ConstantHashValue(0), StringTable.GetText(1347481), ConstantHashValue(0), StringTable.GetText(1347473), ConstantHashValue(0), StringTable.GetText(1347481), ConstantHashValue(0), StringTable.GetText(1347473), ConstantHashValue(0), StringTable.GetText(1347481), ConstantHashValue(0), StringTable.GetText(1347473), ConstantHashValue(0), Hes)
                    Case 7
                        ArgumentPacker.AddColumnTitlesFive("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1357177), ConstantHashValue(0), StringTable.GetText(1357216), ConstantHashValue(0), Hes)
                        ArgumentPacker.AddColumnTitlesSeven(StringTable.GetText(1332846), ConstantHashValue(0), StringTable.GetText(1331470), ConstantHashValue(0), StringTable.GetText(1356964), ConstantHashValue(0), StringTable.GetText(1332746), ConstantHashValue(0), StringTable.GetText(1357040), ConstantHashValue(0), StringTable.GetText(1332746), ConstantHashValue(0), StringTable.GetText(1357040), ConstantHashValue(0), Hes)
                    Case 8, 9
                        If Looks(ConstantHashValue(0)).GSDesign = ConstantHashValue(24) Then
                            Looks(ConstantHashValue(0)).AlternativeHypo = ConstantHashValue(2)
                        End If
                        If Looks(ConstantHashValue(0)).AlternativeHypo = ConstantHashValue(2) Then
                            ArgumentPacker.AddColumnTitlesEight("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1357367), ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1357449), ConstantHashValue(0), Hes)
                        Else
                            ArgumentPacker.AddColumnTitlesEight("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347070), ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347142), ConstantHashValue(0), Hes)
                        End If
                        ArgumentPacker.AddColumnTitlesTen("", ConstantHashValue(0), "", ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1356997), ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347448), ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347413), ConstantHashValue(0), "", ConstantHashValue(0), StringTable.GetText(1347514), ConstantHashValue(0), Hes)
                        ArgumentPacker.AddColumnTitlesEleven(StringTable.GetText(1332846), ConstantHashValue(0), StringTable.GetText(1331470), ConstantHashValue(0), StringTable.GetText(1356964), ConstantHashValue(0), StringTable.GetText(1347481), ConstantHashValue(0), StringTable.GetText(1347473), ConstantHashValue(0), StringTable.GetText(1347481), ConstantHashValue(0), StringTable.GetText(1347473), ConstantHashValue(0), StringTable.GetText(1347481), ConstantHashValue(0), StringTable.GetText(1347473), ConstantHashValue(0), StringTable.GetText(1347481), ConstantHashValue(0), StringTable.GetText(1347473), ConstantHashValue(0), Hes)
                End Select
            End If

            ' Rows are packed with the same column counts as the headings. Five columns take Table
            ' columns ConstantHashValue(0), (1), (2), (7) and (15); seven add (8) and (6); eleven
            ' add (24), (25), (4) and (3). Table must hold those columns for every row up to
            ' StageCount.
            ReportIndex += ConstantHashValue(1)
            Select Case Looks(ConstantHashValue(0)).GSDesign
                Case 1
                    ArgumentPacker.PackConvertedFive(Table(Row, ConstantHashValue(0)), ConstantHashValue(0), Table(Row, ConstantHashValue(1)), ConstantHashValue(0), Table(Row, ConstantHashValue(2)), ConstantHashValue(0), Table(Row, ConstantHashValue(7)), ConstantHashValue(0), Table(Row, ConstantHashValue(15)), ConstantHashValue(0), Hes, "", ConstantHashValue(0))
                Case 2, 3
                    ArgumentPacker.PackConvertedSeven(Table(Row, ConstantHashValue(0)), ConstantHashValue(0), Table(Row, ConstantHashValue(1)), ConstantHashValue(0), Table(Row, ConstantHashValue(2)), ConstantHashValue(0), Table(Row, ConstantHashValue(7)), ConstantHashValue(0), Table(Row, ConstantHashValue(15)), ConstantHashValue(0), Table(Row, ConstantHashValue(8)), ConstantHashValue(0), Table(Row, ConstantHashValue(6)), ConstantHashValue(0), Hes, "", ConstantHashValue(0))
                Case 4
                    ArgumentPacker.PackConvertedSeven(Table(Row, ConstantHashValue(0)), ConstantHashValue(0), Table(Row, ConstantHashValue(1)), ConstantHashValue(0), Table(Row, ConstantHashValue(2)), ConstantHashValue(0), Table(Row, ConstantHashValue(7)), ConstantHashValue(0), Table(Row, ConstantHashValue(15)), ConstantHashValue(0), Table(Row, ConstantHashValue(8)), ConstantHashValue(0), Table(Row, ConstantHashValue(6)), ConstantHashValue(0), Hes, "", ConstantHashValue(0))
                Case 5, 6
                    ArgumentPacker.PackConvertedEleven(Table(Row, ConstantHashValue(0)), ConstantHashValue(0), Table(Row, ConstantHashValue(1)), ConstantHashValue(0), Table(Row, ConstantHashValue(2)), ConstantHashValue(0), Table(Row, ConstantHashValue(7)), ConstantHashValue(0), Table(Row, ConstantHashValue(15)), ConstantHashValue(0), Table(Row, ConstantHashValue(8)), ConstantHashValue(0), Table(Row, ConstantHashValue(6)), ConstantHashValue(0), Table(Row, ConstantHashValue(24)), ConstantHashValue(0), Table(Row, ConstantHashValue(25)), ConstantHashValue(0), Table(Row, ConstantHashValue(4)), ConstantHashValue(0), Table(Row, ConstantHashValue(3)), ConstantHashValue(0), Hes, "", ConstantHashValue(0))
                Case 7
                    ArgumentPacker.PackConvertedSeven(Table(Row, ConstantHashValue(0)), ConstantHashValue(0), Table(Row, ConstantHashValue(1)), ConstantHashValue(0), Table(Row, ConstantHashValue(2)), ConstantHashValue(0), Table(Row, ConstantHashValue(7)), ConstantHashValue(0), Table(Row, ConstantHashValue(15)), ConstantHashValue(0), Table(Row, ConstantHashValue(8)), ConstantHashValue(0), Table(Row, ConstantHashValue(6)), ConstantHashValue(0), Hes, "", ConstantHashValue(0))
                Case 8, 9
                    ArgumentPacker.PackConvertedEleven(Table(Row, ConstantHashValue(0)), ConstantHashValue(0), Table(Row, ConstantHashValue(1)), ConstantHashValue(0), Table(Row, ConstantHashValue(2)), ConstantHashValue(0), Table(Row, ConstantHashValue(7)), ConstantHashValue(0), Table(Row, ConstantHashValue(15)), ConstantHashValue(0), Table(Row, ConstantHashValue(8)), ConstantHashValue(0), Table(Row, ConstantHashValue(6)), ConstantHashValue(0), Table(Row, ConstantHashValue(24)), ConstantHashValue(0), Table(Row, ConstantHashValue(25)), ConstantHashValue(0), Table(Row, ConstantHashValue(4)), ConstantHashValue(0), Table(Row, ConstantHashValue(3)), ConstantHashValue(0), Hes, "", ConstantHashValue(0))
            End Select
        Next

        ' Footers follow the rows. With OutputOption ConstantHashValue(1), two fixed lines are
        ' added; otherwise the two lines carry ExtraA and ExtraB as text.
        ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1344832), ConstantHashValue(0), Hes, ConstantHashValue(0))
        If OutputOption = ConstantHashValue(1) Then
            ArgumentPacker.AddFooter1Indexed("", ConstantHashValue(0), Hes, ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1345113), ConstantHashValue(0), Hes, ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1345167), ConstantHashValue(0), Hes, ConstantHashValue(0))
        Else
            ArgumentPacker.AddFooter1Indexed("", ConstantHashValue(0), Hes, ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1345455) & CStr(ExtraA), ConstantHashValue(0), Hes, ConstantHashValue(0))
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(1345409) & CStr(ExtraB), ConstantHashValue(0), Hes, ConstantHashValue(0))
        End If
        ' FinishReportTable closes the table in Hes; the remaining arguments are flag and
        ' precision values passed through as they stand.
        ArgumentPacker.FinishReportTable(Hes, ConstantHashValue(1), -1, "", "", ConstantHashValue(0), CType(ConstantHashValue(0), PASS_2025.Enums._Precision), ConstantFlagValue(0), ConstantFlagValue(1), ConstantFlagValue(2), ConstantHashValue(1), ConstantFlagValue(2), ConstantFlagValue(2), ConstantFlagValue(2), ConstantFlagValue(2), ConstantFlagValue(1), ConstantFlagValue(1), ConstantFlagValue(1), ConstantFlagValue(2), ConstantFlagValue(2))
    End Sub

    ''' <summary>
    ''' Formats a stage value only for stages after LastStage, and earlier or equal stages give an
    ''' empty string. A value equal to ConstantKeyValue(9), which ComputeMaxInformation and
    ''' ReadResultRow use for an uncomputed result, leaves Result unassigned. The function then
    ''' returns Nothing, which VB string comparison treats as empty.
    ''' </summary>
    Private Function FormatStageValue(ByRef Stage As Integer, ByRef LastStage As Integer, ByRef Value As Double, ByRef Pattern As String) As String
        Dim Result As String
        If Stage <= LastStage Then
            Result = ""
        ElseIf Value <> ConstantKeyValue(9) Then
            Result = TextFormatter.FormatWithPattern(Value, Pattern)
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Sets plot line directions from the design and the template's current hypothesis. Entry
    ''' ConstantHashValue(2) is set for designs 1 to 6, entry ConstantHashValue(12) for designs 2,
    ''' 3, 5 and 6, entry ConstantHashValue(7) for designs 4 to 9, and entry ConstantHashValue(15)
    ''' for designs 5, 6, 8 and 9.
    ''' </summary>
    Private Sub SetLineDirections(ByRef Parms As ChartModel.SpInParmsType, ByRef Looks() As BoundaryCalculator.LookType)
        With Parms.GSParms
            Dim Hypo As Integer = Looks(ConstantHashValue(0)).AlternativeHypo
            Select Case Looks(ConstantHashValue(0)).GSDesign
                Case 1
                    ' Where a design depends on the hypothesis, codes ConstantHashValue(1) and
                    ' ConstantHashValue(2) give opposite values, and any other code leaves the
                    ' entries unchanged.
                    Select Case Hypo
                        Case ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(0)
                        Case ConstantHashValue(2)
                            .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(1)
                    End Select
                Case 2
                    ' Designs 2, 5 and 8 set fixed directions whatever the hypothesis, matching
                    ' the hypothesis forced for them in RunDesign.
                    .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(1)
                    .LineUpDown(ConstantHashValue(12)) = ConstantHashValue(0)
                Case 3
                    Select Case Hypo
                        Case ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(0)
                            .LineUpDown(ConstantHashValue(12)) = ConstantHashValue(1)
                        Case ConstantHashValue(2)
                            .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(12)) = ConstantHashValue(0)
                    End Select
                Case 4
                    Select Case Hypo
                        Case ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(0)
                            .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(1)
                        Case ConstantHashValue(2)
                            .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(0)
                    End Select
                Case 5
                    .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(1)
                    .LineUpDown(ConstantHashValue(12)) = ConstantHashValue(0)
                    .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(0)
                    .LineUpDown(ConstantHashValue(15)) = ConstantHashValue(1)
                Case 6
                    Select Case Hypo
                        Case ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(0)
                            .LineUpDown(ConstantHashValue(12)) = ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(15)) = ConstantHashValue(0)
                        Case ConstantHashValue(2)
                            .LineUpDown(ConstantHashValue(2)) = ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(12)) = ConstantHashValue(0)
                            .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(0)
                            .LineUpDown(ConstantHashValue(15)) = ConstantHashValue(1)
                    End Select
                Case 7
                    Select Case Hypo
                        Case ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(1)
                        Case ConstantHashValue(2)
                            .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(0)
                    End Select
                Case 8
                    .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(0)
                    .LineUpDown(ConstantHashValue(15)) = ConstantHashValue(1)
                Case 9
                    Select Case Hypo
                        Case ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(1)
                            .LineUpDown(ConstantHashValue(15)) = ConstantHashValue(0)
                        Case ConstantHashValue(2)
                            .LineUpDown(ConstantHashValue(7)) = ConstantHashValue(0)
                            .LineUpDown(ConstantHashValue(15)) = ConstantHashValue(1)
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies design, stage counts, hypothesis, sides, alpha and beta, then calls
    ''' AllocateSpendingArrays on the four records of both looks before copying. RunDesign calls
    ''' this once per stage, so the template's records pass through AllocateSpendingArrays again on
    ''' each call. The target uses the NumStages just copied, so both sides are sized alike.
    ''' </summary>
    Private Sub CopySpendingSetup(ByRef Source As BoundaryCalculator.LookType, ByRef Target As BoundaryCalculator.LookType)
        Target.GSDesign = Source.GSDesign
        Target.NumStages = Source.NumStages
        Target.NumStagesData = Source.NumStagesData
        Target.AlternativeHypo = Source.AlternativeHypo
        Target.Sides = Source.Sides
        Target.TestAlpha = Source.TestAlpha
        Target.TestBeta = Source.TestBeta
        BoundaryCalculator.AllocateSpendingArrays(Source.NumStages, Source.BoundaryEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(Source.NumStages, Source.BoundaryHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(Source.NumStages, Source.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(Source.NumStages, Source.BoundaryFutilityHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(Target.NumStages, Target.BoundaryEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(Target.NumStages, Target.BoundaryHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(Target.NumStages, Target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(Target.NumStages, Target.BoundaryFutilityHarmSpending)
        ' All four functions are copied record to record, including harm and futility records that
        ' the design may not have read.
        BoundaryCalculator.CopySpendingFunction(Source.BoundaryEfficacySpending, Target.BoundaryEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(Source.BoundaryHarmSpending, Target.BoundaryHarmSpending)
        BoundaryCalculator.CopySpendingFunction(Source.BoundaryFutilityEfficacySpending, Target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(Source.BoundaryFutilityHarmSpending, Target.BoundaryFutilityHarmSpending)
    End Sub

End Module
