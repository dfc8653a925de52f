''' <summary>
''' Turns the settings of a two-means group sequential panel into stopping boundaries, power tables
''' and report sections. The entry routine fills looks(0) from the panel, derives per-stage sample
''' sizes and information, and copies the design settings onto the per-stage looks. Each design then
''' builds its boundaries on working copies made by the CopyLooksFor helpers, which force a
''' one-sided setup and move the harm or futility spending into the efficacy slot. The results are
''' copied back into the four spending sets of looks, and the fields the helpers forced are reset
''' from their Hold copies. Two power passes follow, then StoreResults and the report writers, which
''' branch on GSDesign in the same groups of three, with the looks array as the state every step
''' reads and rewrites.
''' </summary>
Module GroupSeqDesigner2

    ''' <summary>
    ''' Builds one complete group sequential design for two means from the panel inputs. It reads
    ''' the settings into looks(0) and builds the efficacy, harm and futility boundaries for the
    ''' chosen design. It then computes both power tables and writes each requested report section.
    ''' Most parameters are ByRef outputs the caller reads afterwards. It returns early, with
    ''' errorMessage set, when a spending function or the information spacing cannot be read. During
    ''' a search it can also return after the first power table, before anything is stored or
    ''' reported.
    ''' </summary>
    Private Sub SetupGroupSequentialDesign(ByRef searchMode As Integer, ByRef targetValue As Double, ByRef targetDirection As Integer, ByRef solveFor As Integer,
                                           ByRef mean1 As Double, ByRef mean2 As Double, ByRef margin As Double, ByRef sigma1 As Double, ByRef sigma2 As Double,
                                           ByRef alpha As Double, ByRef n1 As Double, ByRef n2 As Double, ByRef powerLowerB As Double, ByRef powerUpperB As Double,
                                           ByRef powerLowerA As Double, ByRef powerUpperA As Double, ByRef powerA As Double, ByRef powerB As Double,
                                           ByRef infiniteBound As Double, ByRef decimals As Double, ByRef meanValue As Double,
                                           ByRef looks() As BoundaryCalculator.LookType, ByRef numStages As Integer, ByRef firstLook As Integer,
                                           ByRef lookIdx As Integer, ByRef lastLook As Integer, ByRef numPoints As Integer, ByRef randomSeed As Double,
                                           ByRef useRandomSeed As Boolean, ByRef addCounts() As Integer, ByRef plotFlags() As Integer,
                                           ByRef errorMessage As String, ByRef testSides As Integer, ByRef showBoundaries As Integer,
                                           ByRef showBoundaryDetail As Integer, ByRef showAlphaSpending As Integer, ByRef showSpendingSets As Integer,
                                           ByRef showBetaSpending As Integer, ByRef panels() As PassStructures.PanelObjType, ByRef reportObjects() As Object,
                                           ByRef plotCount As Integer, ByRef resultIndex As Integer, ByRef sections() As PassStructures.SectionListType,
                                           ByRef boundaryScale As Integer, ByRef powerType As Integer, ByRef sizeFormat As String, ByRef boundFormat As String,
                                           ByRef probFormat As String, ByRef powerFormat As String, ByRef alphaFormat As String, ByRef zFormat As String,
                                           ByRef nominalFormat As String, ByRef meanFormat As String, ByRef infoFormat As String, ByRef betaFormat As String,
                                           ByRef testAlpha As Double, ByRef testBeta As Double, ByRef plotNames() As String,
                                           ByRef subjects() As BoundaryCalculator.GSSubjectType, ByRef design As BoundaryCalculator.GroupSequentialType,
                                           ByRef meanSettings As BoundaryCalculator.GSMeanType, ByRef rulers() As PassStructures.RulerType,
                                           ByRef panel As PASS_2025.PanelFrm, ByRef header As PassStructures.HeType)
        Dim powerLower As Double
        Dim powerUpper As Double
        ' table1 receives the rows of the first power pass (flag 1) and table2 those of the second
        ' pass (flag 0). Each table is printed later by the ReportPowerTable call that has the
        ' same flag, which reads columns 0, 1 and 4 upward of every row, depending on the design.
        Dim table1(,) As Object
        Dim table2(,) As Object
        ' expected1 and expected2 come from the first power pass, and expected3 and expected4 from
        ' the second. Each pair goes to the ReportPowerTable call for the same pass, whose footer
        ' prints the first value of the pair when powerType is not 1.
        Dim expected1 As Double
        Dim expected2 As Double
        Dim expected3 As Double
        Dim expected4 As Double
        Dim stage As Integer
        Dim idx As Integer
        Dim betaValue As Double
        ' finalLook is set to 0 before the power passes and handed to StoreResults and every
        ' report writer. ReportPowerTable takes it as its ByRef rowCount, so each power report
        ' resets it to 0 and leaves it at numStages.
        Dim finalLook As Integer
        Dim count1 As Integer
        Dim count2 As Integer
        Dim values1() As Double
        Dim values2() As Double
        Dim parseError1 As String
        Dim parseError2 As String
        Dim text1 As String
        Dim text2 As String
        ' Kept as Object because the panel value is stored without conversion. The comparisons
        ' with 0 and 1 further down are therefore resolved at run time against whatever the panel
        ' holds.
        Dim infoSpacing As Object
        Dim normalizeStatus As Integer
        Dim rulerSet() As PassStructures.RulerType
        ' Every array size in the routine is derived from this count. With numStagesIn 3, looks
        ' gets indexes 0..4 and each per-stage array gets indexes 0..3, where index 0 holds totals
        ' or design values.
        Dim numStagesIn As Integer = CInt(panels(ConstantTable2.ConstantHashValue(1637)).ValueArray(0))

        ' looks has upper bound numStagesIn + 1. The copy loops below run over 0..numStages + 1
        ' and need that last slot.
        looks = New BoundaryCalculator.LookType(numStagesIn + 1) {}
        ' infiniteBound is compared with the absolute futility bounds in the design 6 and 9
        ' searches to tell a finite stage from an open one. It is also passed on to both power
        ' passes, to the boundary reports and to BuildPlots.
        infiniteBound = ConstantTable2.ConstantKeyValue(20)
        ' These formats use decimals as passed in. decimals is reassigned only further down, after
        ' all formats are built, so moving that assignment above this point would change every
        ' format.
        zFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1711)).ValueArray(0), decimals)
        probFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1712)).ValueArray(0), decimals)
        infoFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1709)).ValueArray(0), decimals)
        meanFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1264)).ValueArray(0), decimals)
        boundFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1713)).ValueArray(0), decimals)
        alphaFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1714)).ValueArray(0), decimals)
        sizeFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1715)).ValueArray(0), decimals)
        nominalFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1718)).ValueArray(0), decimals)
        powerFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1716)).ValueArray(0), decimals)
        betaFormat = TextFormatter.BuildNumberFormat(panels(ConstantTable2.ConstantHashValue(1717)).ValueArray(0), decimals)
        ' VarEstType is fixed at 1 instead of being read from the panel, and this is the value
        ' ComputeInformation receives further down.
        meanSettings.VarEstType = 1
        ' CCType and ZeroMethod are stored only in meanSettings. Both ComputePowerTable calls and
        ' both ReportPowerTable calls receive meanSettings, and no other step in this routine
        ' reads these two fields.
        meanSettings.CCType = CInt(panels(ConstantTable2.ConstantHashValue(1630)).ValueArray(0))
        meanSettings.ZeroMethod = CInt(panels(ConstantTable2.ConstantHashValue(1986)).ValueArray(0))
        ' The sign of the entered value is dropped.
        meanSettings.ZeroValue = NumericHelpers.AbsoluteNumber(panels(ConstantTable2.ConstantHashValue(1521)).ValueArray(0))
        ' boundaryScale decides two things later on. For design 3 it controls whether a one-sided
        ' upper bound is negated on its way into a lower slot. For designs 3, 6 and 9 it controls
        ' how many spending sets are reported. It is also passed to every ReadSpendingFunction
        ' call and to StoreResults.
        boundaryScale = CInt(panels(ConstantTable2.ConstantHashValue(1652)).ValueArray(0))
        ' The panel choice is zero-based, so one is added before mapping. Choices 0, 1 and 2
        ' become designs 1, 4 and 7. Any other choice keeps its value plus one, so choice 4 gives
        ' design 5. Designs come in threes. The first of each three is one-sided, the second is
        ' two-sided with AlternativeHypo 0, and the third is two-sided with its own harm spending
        ' and a direction read from the panel. Designs 1-3 have no futility boundary, 4-6 build
        ' futility through ComputeSpendingTables, and 7-9 build it through ComputeLookBoundaries.
        looks(0).GSDesign = CInt(panels(ConstantTable2.ConstantHashValue(1645)).ValueArray(0) + 1)
        Select Case looks(0).GSDesign
            Case 1
                looks(0).GSDesign = 1
            Case 2
                looks(0).GSDesign = 4
            Case 3
                looks(0).GSDesign = 7
        End Select

        ' numPoints goes to both power passes and is printed in the subheading of each power
        ' report, so the fallback below changes both the computation and the text.
        numPoints = CInt(panels(ConstantTable2.ConstantHashValue(1695)).ValueArray(0))
        ' Fewer than two points falls back to the fixed count from ConstantHashValue(541).
        If numPoints < 2 Then
            numPoints = ConstantTable2.ConstantHashValue(541)
        End If
        ' powerType chooses which side of each power pass becomes powerA or powerB: 0 takes the
        ' lower value and any other value takes the upper one. ReportPowerTable also uses it to
        ' choose the last footer line.
        powerType = CInt(panels(ConstantTable2.ConstantHashValue(1699)).ValueArray(0))
        ' Each show flag gates one report section near the end, and any non-zero value turns that
        ' section on. The flags are read even during a search, when the routine may stop before
        ' any report is written.
        showBoundaries = CInt(panels(ConstantTable2.ConstantHashValue(1703)).ValueArray(0))
        showBoundaryDetail = CInt(panels(ConstantTable2.ConstantHashValue(1704)).ValueArray(0))
        showAlphaSpending = CInt(panels(ConstantTable2.ConstantHashValue(1705)).ValueArray(0))
        showSpendingSets = CInt(panels(ConstantTable2.ConstantHashValue(1706)).ValueArray(0))
        showBetaSpending = CInt(panels(ConstantTable2.ConstantHashValue(1707)).ValueArray(0))

        ' testSides and AltHypoBasic follow the position within each three. The one-sided designs
        ' take the direction from one panel item and pass it on to AltHypoBasic. The symmetric
        ' designs use 0. The third designs read the direction from a different panel item, yet
        ' report AltHypoBasic 0 and two sides.
        Select Case looks(0).GSDesign
            Case 1
                ' Adding one turns the zero-based choice 0 or 1 into AlternativeHypo 1 or 2, the
                ' two directional values that the Sides select handles. A choice of 1 here gives
                ' AlternativeHypo 2 and Sides ConstantKeyValue(0).
                looks(0).AlternativeHypo = CInt(panels(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                testSides = 1
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 2
                looks(0).AlternativeHypo = 0
                testSides = 2
                meanSettings.AltHypoBasic = 0
            Case 3
                looks(0).AlternativeHypo = CInt(panels(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                testSides = 2
                meanSettings.AltHypoBasic = 0
            Case 4
                looks(0).AlternativeHypo = CInt(panels(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                testSides = 1
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 5
                looks(0).AlternativeHypo = 0
                testSides = 2
                meanSettings.AltHypoBasic = 0
            Case 6
                looks(0).AlternativeHypo = CInt(panels(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                testSides = 2
                meanSettings.AltHypoBasic = 0
            Case 7
                looks(0).AlternativeHypo = CInt(panels(ConstantTable2.ConstantHashValue(670)).ValueArray(0) + 1)
                testSides = 1
                meanSettings.AltHypoBasic = looks(0).AlternativeHypo
            Case 8
                looks(0).AlternativeHypo = 0
                testSides = 2
                meanSettings.AltHypoBasic = 0
            Case 9
                looks(0).AlternativeHypo = CInt(panels(ConstantTable2.ConstantHashValue(1649)).ValueArray(0) + 1)
                testSides = 2
                meanSettings.AltHypoBasic = 0
        End Select

        ' The per-boundary copy helpers below force AlternativeHypo to 2 and rewrite TestAlpha.
        ' The value chosen here is therefore saved now and put back onto every look after the
        ' boundaries are built. The Hold fields must be set before any working copy is made.
        looks(0).AlternativeHypoHold = looks(0).AlternativeHypo
        Select Case looks(0).AlternativeHypo
            Case 0
                ' AlternativeHypo 0 gets Sides ConstantKeyValue(8), the same constant that
                ' two-sided working copies later divide TestAlpha by. An AlternativeHypo outside
                ' 0..2 matches no case and leaves both Sides and AltHypoStr as they were.
                looks(0).Sides = ConstantTable2.ConstantKeyValue(8)
                looks(0).AltHypoStr = StringTable.GetText(794740)
            Case 1
                looks(0).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetText(794696)
            Case 2
                looks(0).Sides = ConstantTable2.ConstantKeyValue(0)
                looks(0).AltHypoStr = StringTable.GetText(794695)
        End Select

        ' Designs 3, 6 and 9 share one label, although their AlternativeHypo is 1 or 2. That
        ' direction has already set Sides above.
        Select Case looks(0).GSDesign
            Case 3
                looks(0).AltHypoStr = StringTable.GetText(794759)
            Case 6
                looks(0).AltHypoStr = StringTable.GetText(794759)
            Case 9
                looks(0).AltHypoStr = StringTable.GetText(794759)
        End Select

        With looks(0)
            .Mean1Design = mean1
            .Mean2Design = mean2
            ' The margin is only carried in the look here. ReportPowerTable prints it in both
            ' passes and uses it to state the null mean for the second pass.
            .NoninferiorityMargin = margin
            ' The design difference is group 1 minus group 2; means 10 and 8 give 2. The same
            ' value is stored as DeltaData, as Delta and in Del(1).
            .DeltaDesign = .Mean1Design - .Mean2Design
            .DeltaData = .DeltaDesign
            count1 = 0
            count2 = 0
            values1 = New Double(1) {}
            values2 = New Double(1) {}
            parseError1 = ""
            parseError2 = ""
            ' The two panel text items are split with the same delimiter text and key constants.
            ' For each one, ParseValues returns the count, the values and any error text through
            ' its last three arguments, which were reset just above.
            text1 = CStr(panels(ConstantTable2.ConstantHashValue(1987)).ValueArray(0))
            text2 = CStr(panels(ConstantTable2.ConstantHashValue(1988)).ValueArray(0))
            DelimitedTextParser.ParseValues(text1, StringTable.GetText(795030), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count1, values1, parseError1)
            DelimitedTextParser.ParseValues(text2, StringTable.GetText(795030), ConstantTable2.ConstantKeyValue(140), ConstantTable2.ConstantKeyValue(141), count2, values2, parseError2)
            ' Only one delta is used. Del is sized NumDels, so index 0 stays unused and every
            ' reader below uses Del(1).
            .iDelRptId = 1
            .NumDels = 1
            .Del = New BoundaryCalculator.PowerSpendType(.NumDels) {}
            ' FirstMoment and SecondMoment keep the two design means next to the delta.
            ' ReportPowerTable prints them, and for its null-hypothesis pass it shifts
            ' SecondMoment by the margin.
            .Del(1).Delta = .DeltaDesign
            .Del(1).FirstMoment = .Mean1Design
            .Del(1).SecondMoment = .Mean2Design
            .DelDesignFlag = 1
        End With
        looks(0).Delta = looks(0).DeltaDesign
        ' meanValue hands mean1 back to the caller through its ByRef parameter and is not read
        ' again in this routine.
        meanValue = mean1
        decimals = ConstantTable2.ConstantKeyValue(5)
        ' NumStages must be set before the spending reads, each of which receives
        ' looks(0).NumStages. It is also needed before ComputeInformation and the settings copy
        ' loop, which size and iterate by it.
        looks(0).NumStages = numStagesIn

        Select Case looks(0).GSDesign
            Case 1
                ' The spending functions read for each design match the boundaries that design
                ' has. Efficacy is read for every design, harm for 3, 6 and 9, futility-efficacy
                ' for 4-9, and futility-harm for 6 and 9. The second argument is 1 in the reads
                ' that take alpha and 2 in those that take betaValue. Designs 7-9 pass a different
                ' panel item in the last panel slot of the efficacy read than designs 1-6.
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
            Case 2
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
            Case 3
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 1, panels(ConstantTable2.ConstantHashValue(1668)), panels(ConstantTable2.ConstantHashValue(1669)), panels(ConstantTable2.ConstantHashValue(1670)), panels(ConstantTable2.ConstantHashValue(1671)), alpha, panels(ConstantTable2.ConstantHashValue(1673)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, testSides, errorMessage)
            Case 4
                ' betaValue is read only for designs that have a futility boundary. For designs
                ' 1-3 it stays at the zero a Double local starts with, and no read uses it there.
                betaValue = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
                ' The third argument names the target set: 0 for efficacy, 1 for harm, 2 for
                ' futility-efficacy and 3 for futility-harm. That matches the spending field
                ' passed near the end of each call.
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 2, 2, panels(ConstantTable2.ConstantHashValue(1676)), panels(ConstantTable2.ConstantHashValue(1678)), panels(ConstantTable2.ConstantHashValue(1679)), panels(ConstantTable2.ConstantHashValue(1680)), betaValue, panels(ConstantTable2.ConstantHashValue(1682)), panels(ConstantTable2.ConstantHashValue(1683)), panels(ConstantTable2.ConstantHashValue(1692)), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, testSides, errorMessage)
            Case 5
                betaValue = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 2, 2, panels(ConstantTable2.ConstantHashValue(1676)), panels(ConstantTable2.ConstantHashValue(1678)), panels(ConstantTable2.ConstantHashValue(1679)), panels(ConstantTable2.ConstantHashValue(1680)), betaValue, panels(ConstantTable2.ConstantHashValue(1682)), panels(ConstantTable2.ConstantHashValue(1683)), panels(ConstantTable2.ConstantHashValue(1692)), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, testSides, errorMessage)
            Case 6
                betaValue = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1664)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 1, panels(ConstantTable2.ConstantHashValue(1668)), panels(ConstantTable2.ConstantHashValue(1669)), panels(ConstantTable2.ConstantHashValue(1670)), panels(ConstantTable2.ConstantHashValue(1671)), alpha, panels(ConstantTable2.ConstantHashValue(1673)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1672)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, testSides, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 2, 2, panels(ConstantTable2.ConstantHashValue(1676)), panels(ConstantTable2.ConstantHashValue(1678)), panels(ConstantTable2.ConstantHashValue(1679)), panels(ConstantTable2.ConstantHashValue(1680)), betaValue, panels(ConstantTable2.ConstantHashValue(1682)), panels(ConstantTable2.ConstantHashValue(1683)), panels(ConstantTable2.ConstantHashValue(1692)), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, testSides, errorMessage)
                ' The futility-efficacy and futility-harm reads share panel item 1692 in the same
                ' argument position, while their other panel items differ.
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 2, 3, panels(ConstantTable2.ConstantHashValue(1685)), panels(ConstantTable2.ConstantHashValue(1686)), panels(ConstantTable2.ConstantHashValue(1687)), panels(ConstantTable2.ConstantHashValue(1688)), betaValue, panels(ConstantTable2.ConstantHashValue(1690)), panels(ConstantTable2.ConstantHashValue(1691)), panels(ConstantTable2.ConstantHashValue(1692)), panels(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, testSides, errorMessage)
            Case 7
                betaValue = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 2, 2, panels(ConstantTable2.ConstantHashValue(1676)), panels(ConstantTable2.ConstantHashValue(1678)), panels(ConstantTable2.ConstantHashValue(1679)), panels(ConstantTable2.ConstantHashValue(1680)), betaValue, panels(ConstantTable2.ConstantHashValue(1682)), panels(ConstantTable2.ConstantHashValue(1683)), panels(ConstantTable2.ConstantHashValue(1692)), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, testSides, errorMessage)
            Case 8
                betaValue = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 2, 2, panels(ConstantTable2.ConstantHashValue(1676)), panels(ConstantTable2.ConstantHashValue(1678)), panels(ConstantTable2.ConstantHashValue(1679)), panels(ConstantTable2.ConstantHashValue(1680)), betaValue, panels(ConstantTable2.ConstantHashValue(1682)), panels(ConstantTable2.ConstantHashValue(1683)), panels(ConstantTable2.ConstantHashValue(1692)), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, testSides, errorMessage)
            Case 9
                betaValue = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 0, panels(ConstantTable2.ConstantHashValue(1656)), panels(ConstantTable2.ConstantHashValue(1658)), panels(ConstantTable2.ConstantHashValue(1660)), panels(ConstantTable2.ConstantHashValue(1662)), alpha, panels(ConstantTable2.ConstantHashValue(1666)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryEfficacySpending, testSides, errorMessage)
                ' In design 9 the harm read passes panel item 1689 in its last panel slot, where
                ' design 6 passes 1672. The efficacy read likewise changes its last slot between
                ' the two groups.
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 1, 1, panels(ConstantTable2.ConstantHashValue(1668)), panels(ConstantTable2.ConstantHashValue(1669)), panels(ConstantTable2.ConstantHashValue(1670)), panels(ConstantTable2.ConstantHashValue(1671)), alpha, panels(ConstantTable2.ConstantHashValue(1673)), panels(0), panels(0), panels(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryHarmSpending, testSides, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 2, 2, panels(ConstantTable2.ConstantHashValue(1676)), panels(ConstantTable2.ConstantHashValue(1678)), panels(ConstantTable2.ConstantHashValue(1679)), panels(ConstantTable2.ConstantHashValue(1680)), betaValue, panels(ConstantTable2.ConstantHashValue(1682)), panels(ConstantTable2.ConstantHashValue(1683)), panels(ConstantTable2.ConstantHashValue(1692)), panels(ConstantTable2.ConstantHashValue(1681)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityEfficacySpending, testSides, errorMessage)
                BoundaryCalculator.ReadSpendingFunction(boundaryScale, 2, 3, panels(ConstantTable2.ConstantHashValue(1685)), panels(ConstantTable2.ConstantHashValue(1686)), panels(ConstantTable2.ConstantHashValue(1687)), panels(ConstantTable2.ConstantHashValue(1688)), betaValue, panels(ConstantTable2.ConstantHashValue(1690)), panels(ConstantTable2.ConstantHashValue(1691)), panels(ConstantTable2.ConstantHashValue(1692)), panels(ConstantTable2.ConstantHashValue(1689)), looks(0).AlternativeHypo, looks(0).NumStages, looks(0).BoundaryFutilityHarmSpending, testSides, errorMessage)
        End Select
        ' errorMessage is checked only once, after all reads, so every read for the design runs
        ' even when an earlier one set a message. VB string comparison treats Nothing as "", so
        ' only a non-empty message stops here.
        If errorMessage > "" Then
            Exit Sub
        End If

        ' FuncID is taken from the panel again, replacing whatever the reads above left in it.
        ' FuncParm defaults to ConstantKeyValue(5) and is read from the panel only for functions 0
        ' and 6. Those two functions also put the parameter into the name.
        looks(0).BoundaryEfficacySpending.FuncID = CInt(panels(ConstantTable2.ConstantHashValue(1656)).ValueArray(0))
        ' The default is set first, so a FuncID other than 0 or 6 never keeps a parameter left
        ' behind by ReadSpendingFunction.
        looks(0).BoundaryEfficacySpending.FuncParm = ConstantTable2.ConstantKeyValue(5)
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 0
                ' Function 0 takes its parameter from the panel item that was the second panel
                ' argument of the efficacy read, and function 6 takes it from the third.
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1658)).ValueArray(0))
            Case 6
                looks(0).BoundaryEfficacySpending.FuncParm = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1660)).ValueArray(0))
        End Select
        Select Case looks(0).BoundaryEfficacySpending.FuncID
            Case 3
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(795084)
            Case 4
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(795355)
            Case 5
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(802791)
            Case 6
                ' The name joins a prefix, the parameter converted by Double.ToString under the
                ' current culture, and a suffix shared with function 0. A parameter of 2.5
                ' therefore shows as 2,5 in a culture that uses a comma separator.
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(802759) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetText(801002)
            Case 0
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(800993) & looks(0).BoundaryEfficacySpending.FuncParm.ToString() & StringTable.GetText(801002)
            Case 1
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(801053)
            Case 2
                looks(0).BoundaryEfficacySpending.Name = StringTable.GetText(793494)
            ' Function 7, and any ID not listed, keeps its existing Name.
            Case 7
        End Select
        ' CInt rounds to the nearest whole number, with ties going to the even neighbour, so an
        ' entry of 2.5 gives 2 and an entry of 3.5 gives 4.
        looks(0).InitialK = CInt(NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1989)).ValueArray(0)))

        ' testAlpha and testBeta are ByRef outputs for the caller. They are also the values
        ' StoreResults and the spending reports receive.
        testAlpha = alpha
        ' testBeta comes from the same panel item as betaValue, so the futility spending and the
        ' stored TestBeta agree.
        testBeta = NumericHelpers.GetNumberNormalized(panels(ConstantTable2.ConstantHashValue(1675)).ValueArray(0))
        looks(0).TestAlpha = testAlpha
        looks(0).TestAlphaHold = testAlpha
        ' TestBeta is the value the futility copy helpers divide by sides and place in TestAlpha,
        ' so a zero beta entry gives the futility builds a zero budget.
        looks(0).TestBeta = testBeta
        looks(0).TestBetaHold = testBeta
        ' Every per-stage array has upper bound numStagesIn. Index 0 holds totals or design
        ' values, and indexes 1..numStagesIn hold one value per stage.
        looks(0).Sig1K = New Double(numStagesIn) {}
        looks(0).Sig2K = New Double(numStagesIn) {}
        looks(0).Sig1Stg = New Double(numStagesIn) {}
        looks(0).Sig2Stg = New Double(numStagesIn) {}
        ' The string arrays get the same bounds as the numeric sigma arrays. Only the numeric
        ' index-0 sigmas are filled in this routine.
        looks(0).Sig1KIn = New String(numStagesIn) {}
        looks(0).Sig2KIn = New String(numStagesIn) {}
        looks(0).Sig1StgIn = New String(numStagesIn) {}
        looks(0).Sig2StgIn = New String(numStagesIn) {}
        looks(0).Sample1Size = New Double(numStagesIn) {}
        looks(0).Sample2Size = New Double(numStagesIn) {}
        looks(0).N1In = New Double(numStagesIn) {}
        looks(0).N2In = New Double(numStagesIn) {}
        ' n1 and n2 are the group totals. ComputeInformation scales them by each stage's
        ' information proportion to get the per-stage sizes.
        looks(0).Sample1Size(0) = n1
        looks(0).Sample2Size(0) = n2
        ' The final stage starts at the full total. ComputeInformation later recomputes stages
        ' 1..NumStages from index 0 and the information proportions.
        looks(0).Sample1Size(numStagesIn) = looks(0).Sample1Size(0)
        looks(0).Sample2Size(numStagesIn) = looks(0).Sample2Size(0)
        ' AllocateArrays must run before the Sigma1(0) and Sigma2(0) writes, because those writes
        ' index into the arrays it creates.
        meanSettings.AllocateArrays()
        ' The design sigmas sit at index 0 of both the look and meanSettings. ComputeInformation
        ' reads only Sig1K(0) and Sig2K(0), so the per-stage sigma slots play no part in the
        ' information.
        looks(0).Sig1K(0) = sigma1
        looks(0).Sig2K(0) = sigma2
        meanSettings.Sigma1(0) = sigma1
        meanSettings.Sigma2(0) = sigma2
        ' ComputeInformation replaces InfoVal with a new array anyway, so only InfoPropsAct has to
        ' exist at this point. Both spacing branches write into it.
        looks(0).InfoVal = New Double(numStagesIn) {}
        looks(0).InfoPropsAct = New Double(numStagesIn) {}
        infoSpacing = panels(ConstantTable2.ConstantHashValue(1639)).ValueArray(0)

        ' With equal spacing, stage k of K gets k / K; four stages give 0.25, 0.5 and 0.75. The
        ' last stage is set to ConstantKeyValue(0). Spacing 1 reads user proportions. Any other
        ' value leaves every proportion at the zero a new Double array holds, and the stage sample
        ' sizes then come out as zero.
        If infoSpacing = 0 Then
            ' The loop stops one short of the last stage. With a single stage it does not run at
            ' all, and only the final proportion is set.
            For stage = 1 To numStagesIn - 1
                looks(0).InfoPropsAct(stage) = stage / numStagesIn
            Next
            looks(0).InfoPropsAct(numStagesIn) = ConstantTable2.ConstantKeyValue(0)
        ElseIf infoSpacing = 1 Then
            ' The status starts at 0, so a NormalizeValues call that leaves it unchanged counts as
            ' success.
            normalizeStatus = 0
            ' Status 1, 2 and 3 each stop the routine with their own message. Any other status
            ' continues with the proportions as NormalizeValues left them.
            BoundaryCalculator.NormalizeValues(numStagesIn, Trim(CStr(panels(ConstantTable2.ConstantHashValue(1641)).ValueArray(0))), looks(0).InfoPropsAct, normalizeStatus)
            If normalizeStatus = 1 Then
                ' Each of these early exits leaves looks(0) partly filled. No boundary, power or
                ' report step has run yet.
                errorMessage = StringTable.GetText(791728)
                Exit Sub
            End If
            If normalizeStatus = 2 Then
                errorMessage = StringTable.GetText(791962)
                Exit Sub
            End If
            If normalizeStatus = 3 Then
                errorMessage = StringTable.GetText(792046)
                Exit Sub
            End If
        End If

        ' firstLook and lastLook are both 0. Every "For lookIdx = 0 To lastLook" loop below
        ' therefore handles looks(0) only, and addCounts is only ever raised at index 0.
        numStages = looks(0).NumStages
        firstLook = 0
        lastLook = firstLook
        ' Information and per-stage sample sizes are filled on looks(0) alone. CopyLookSettings
        ' does not carry them to the other looks.
        ComputeInformation(looks(0), meanSettings.VarEstType)
        For stage = 1 To looks(0).NumStages
            ' Only looks 1..NumStages get the settings here. looks(NumStages + 1) is not touched
            ' by this loop, although the copy helpers below clone it as well.
            CopyLookSettings(looks(0), looks(stage))
        Next
        ' These fresh NominalLevel and LowBoundZ arrays replace whatever CopyLookSettings
        ' allocated, so this loop must stay after the settings copy. The upper bound NumStages
        ' gives index 0 plus one slot per stage.
        For lookIdx = 0 To lastLook
            looks(lookIdx).BoundaryEfficacySpending.NominalLevel = New Double(looks(lookIdx).NumStages) {}
            looks(lookIdx).BoundaryEfficacySpending.LowBoundZ = New Double(looks(lookIdx).NumStages) {}
            looks(lookIdx).BoundaryHarmSpending.NominalLevel = New Double(looks(lookIdx).NumStages) {}
            looks(lookIdx).BoundaryHarmSpending.LowBoundZ = New Double(looks(lookIdx).NumStages) {}
            looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel = New Double(looks(lookIdx).NumStages) {}
            looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ = New Double(looks(lookIdx).NumStages) {}
            looks(lookIdx).BoundaryFutilityHarmSpending.NominalLevel = New Double(looks(lookIdx).NumStages) {}
            looks(lookIdx).BoundaryFutilityHarmSpending.LowBoundZ = New Double(looks(lookIdx).NumStages) {}
        Next

        ' Each design builds its boundaries on working copies of looks and then writes the results
        ' into the four spending sets of looks. The one-sided builders return an upper and a lower
        ' bound in Del(1). Whether a bound is negated depends on TestDirection and, for design 3,
        ' on boundaryScale.
        Select Case looks(0).GSDesign
            Case 1
                ' stageLooks spans 0..numStages + 1, matching looks, because CopyLooks clones that
                ' whole range in both directions.
                Dim stageLooks(numStages + 1) As BoundaryCalculator.LookType
                ' CopyLooks ignores its sides argument, so this is a plain clone of indexes
                ' 0..NumStages + 1 out and back.
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, stageLooks)
                ' BuildStageBoundaries writes its bounds and nominal levels into Del(1) of the
                ' copies. The second CopyLooks carries them back before the per-stage loop reads
                ' Del(1) from looks.
                BoundaryCalculator.BuildStageBoundaries(stageLooks, panel)
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), stageLooks, looks)
                For lookIdx = 0 To lastLook
                    For stage = 1 To looks(lookIdx).NumStages
                        ' Design 1 has no direction switch. Both one-sided bounds are stored in
                        ' the efficacy set as built, stages 1..NumStages are filled, and index 0
                        ' of the new LowBoundZ and NominalLevel arrays stays zero.
                        looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIdx).Del(1).EffectiveBoundLow(stage)
                        looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIdx).Del(1).EffectiveBoundUp(stage)
                        looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIdx).Del(1).AlphaNom(stage)
                    Next
                Next

            Case 2
                Dim stageLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, stageLooks)
                BoundaryCalculator.BuildStageBoundaries(stageLooks, panel)
                CopyLooks(numStages + 1, ConstantTable2.ConstantKeyValue(0), stageLooks, looks)
                For lookIdx = 0 To lastLook
                    ' Unlike the other designs, this loop starts at stage 0. The harm lower bound
                    ' is the same as the efficacy lower bound. The nominal level is divided by the
                    ' same constant used as Sides for two-sided looks, which gives a level per
                    ' side.
                    For stage = 0 To looks(lookIdx).NumStages
                        looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage) = looks(lookIdx).Del(1).EffectiveBoundLow(stage)
                        looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage) = looks(lookIdx).Del(1).EffectiveBoundLow(stage)
                        looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = looks(lookIdx).Del(1).EffectiveBoundUp(stage)
                        looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = looks(lookIdx).Del(1).AlphaNom(stage) / ConstantTable2.ConstantKeyValue(8)
                        ' Source and target are the same spending set here.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, looks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                    Next
                Next

            Case 3
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                ' Efficacy and harm are built as two separate one-sided problems. Each copy has
                ' its TestAlpha divided by ConstantKeyValue(8).
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, effLooks)
                ' The efficacy and harm copies differ only in the spending placed in the efficacy
                ' slot, so each builder run solves an ordinary one-sided efficacy problem.
                CopyLooksForHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                BoundaryCalculator.BuildStageBoundaries(effLooks, panel)
                ' The harm build runs on its own copies, so it never sees anything the efficacy
                ' build changed, and the two results can be read side by side.
                BoundaryCalculator.BuildStageBoundaries(harmLooks, panel)
                ' Looks 0..numStages + 1 are all replaced by efficacy clones, so every field the
                ' builder changed on effLooks also lands in looks. This includes Del(1), which the
                ' stage loop reads from effLooks directly anyway.
                For copyIdx As Integer = 0 To numStages + 1
                    ' Only the efficacy copies come back into looks. Harm values are read per
                    ' stage from harmLooks below. The Hold fields undo what the copy helper
                    ' changed.
                    looks(copyIdx) = CType(effLooks(copyIdx).Clone(), BoundaryCalculator.LookType)
                    looks(copyIdx).AlternativeHypo = looks(copyIdx).AlternativeHypoHold
                    looks(copyIdx).TestAlpha = looks(copyIdx).TestAlphaHold
                    looks(copyIdx).TestBeta = looks(copyIdx).TestBetaHold
                    ' Sides has no Hold copy. The clone still carries the one-sided value the copy
                    ' helper forced, so each design sets Sides explicitly after the Hold fields
                    ' are written back.
                    looks(copyIdx).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIdx = 0 To lastLook
                    For stage = 1 To looks(lookIdx).NumStages
                        ' A TestDirection other than 0 or 1 matches no case. The bounds and
                        ' cumulative spending for that stage then stay as the allocation left
                        ' them.
                        Select Case looks(lookIdx).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' On boundaryScale 0 the one-sided upper bound is negated to serve
                                ' as a lower bound. On other scales it is copied as is.
                                If boundaryScale = 0 Then
                                    looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                End If
                                ' The harm bound comes from Del(1) of the harm copies, written by
                                ' the second BuildStageBoundaries call.
                                looks(lookIdx).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                ' Direction 0 stores the efficacy spending on the low side and the
                                ' harm spending on the high side. Direction 1 swaps both, in line
                                ' with the slot each bound was written to.
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                ' The harm spending is read from the efficacy slot of harmLooks,
                                ' because the harm copy helper cloned it there before the build.
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending)
                                ' SumSpending writes into its last argument, the efficacy set,
                                ' from the harm and efficacy sets. The two directions pass those
                                ' first two sets in opposite order.
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryHarmSpending, looks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                            Case 1
                                looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                If boundaryScale = 0 Then
                                    looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                Else
                                    looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage) = harmLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                End If
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending, looks(lookIdx).BoundaryEfficacySpending)
                        End Select
                        ' Nominal levels are taken from AlphaNom of each one-sided build and are
                        ' set for every TestDirection, including values the select above skips.
                        looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = effLooks(lookIdx).Del(1).AlphaNom(stage)
                        looks(lookIdx).BoundaryHarmSpending.NominalLevel(stage) = harmLooks(lookIdx).Del(1).AlphaNom(stage)
                    Next
                Next

            Case 4
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                ' Designs 4 and 7 pass ConstantKeyValue(0) as the alpha divisor. Designs 3, 5, 6,
                ' 8 and 9 pass ConstantKeyValue(8).
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, effLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, futLooks)
                ' addCounts starts at zero for every stage, and the builder receives it on every
                ' call.
                addCounts = New Integer(looks(0).NumStages) {}
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next
                ' Design 4 builds only once. It has no KeepOverlapped search, so addCounts stays
                ' all zero when the builder receives it.
                BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, addCounts, panel)
                For copyIdx As Integer = 0 To numStages + 1
                    looks(copyIdx) = CType(effLooks(copyIdx).Clone(), BoundaryCalculator.LookType)
                    looks(copyIdx).AlternativeHypo = looks(copyIdx).AlternativeHypoHold
                    looks(copyIdx).TestAlpha = looks(copyIdx).TestAlphaHold
                    looks(copyIdx).TestBeta = looks(copyIdx).TestBetaHold
                    looks(copyIdx).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIdx = 0 To lastLook
                    For stage = 1 To looks(lookIdx).NumStages
                        Select Case looks(lookIdx).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' The futility bound comes from effLooks' lower bound, not from
                                ' futLooks; futLooks supplies only the futility spending.
                                ' Direction 0 negates both bounds and takes the tail value
                                ' directly. Direction 1 keeps the signs and subtracts the tail
                                ' value from ConstantKeyValue(0).
                                looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                ' Example: an efficacy bound built at 1.96 is stored as -1.96, and
                                ' StandardNormalCdf(-1.96) is about 0.025, the level of the lower
                                ' tail the bound now faces.
                                looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                            Case 1
                                looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next
                Next

            Case 5
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                ' Both copies divide by ConstantKeyValue(8), so the efficacy build and the
                ' futility build each work with a per-side share of the two-sided budget.
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, effLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futLooks)
                addCounts = New Integer(looks(0).NumStages) {}
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next
                ' With KeepOverlapped 0, the interim stages are checked in order. For each stage
                ' whose lower bound from the latest build is still below ConstantKeyValue(5),
                ' addCounts(lookIdx) is raised by one and the tables are rebuilt. The first stage
                ' that fails the test ends the search, and the final stage is never tested. This
                ' can cost up to NumStages - 1 extra rebuilds. With any other KeepOverlapped
                ' value, the single build is kept.
                If futLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, addCounts, panel)
                    For lookIdx = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            ' Each test reads effLooks after the latest rebuild, so a raised count
                            ' is judged by the bounds that count produced, not by those of the
                            ' first build.
                            If Not (effLooks(lookIdx).Del(1).EffectiveBoundLow(idx) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            ' Example with NumStages 4: if the lower bound is below the threshold
                            ' at stages 1 and 2 but not at stage 3, addCounts(0) ends at 2 and
                            ' ComputeSpendingTables runs three times in all.
                            addCounts(lookIdx) += 1
                            BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, addCounts, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futLooks, addCounts, panel)
                End If
                For copyIdx As Integer = 0 To numStages + 1
                    looks(copyIdx) = CType(effLooks(copyIdx).Clone(), BoundaryCalculator.LookType)
                    looks(copyIdx).AlternativeHypo = looks(copyIdx).AlternativeHypoHold
                    looks(copyIdx).TestAlpha = looks(copyIdx).TestAlphaHold
                    looks(copyIdx).TestBeta = looks(copyIdx).TestBetaHold
                    looks(copyIdx).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIdx = 0 To lastLook
                    For stage = 1 To looks(lookIdx).NumStages
                        looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                        looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                        ' Design 5 is symmetric. The harm bounds are the negated efficacy bounds
                        ' and the futility-harm bound is the negated futility-efficacy bound, so
                        ' no separate harm build exists.
                        looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                        looks(lookIdx).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                        ' The symmetric designs 2, 5 and 8 use ComputeTotalSpentCumulativeAt. The
                        ' directional designs use the Lo or Hi copies followed by SumSpending.
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                        looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = effLooks(lookIdx).Del(1).AlphaNom(stage)
                        ' Here the futility nominal level is derived from the bound, while the
                        ' efficacy level is taken from AlphaNom.
                        looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(effLooks(lookIdx).Del(1).EffectiveBoundLow(stage))
                    Next
                Next

            Case 6
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futEffLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futHarmLooks(numStages + 1) As BoundaryCalculator.LookType
                ' There are four working copies. The efficacy and harm copies take the alpha
                ' budget, and the two futility copies take the beta budget, each divided by
                ' ConstantKeyValue(8).
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, effLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futEffLooks)
                CopyLooksForHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyLooksForFutilityHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futHarmLooks)
                addCounts = New Integer(looks(0).NumStages) {}
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next
                ' Both builds share addCounts, so each raised count moves the efficacy and harm
                ' boundaries together. Their first arguments, 1 and 2, tell the builder which of
                ' the two it is.
                If futEffLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    ' The efficacy build runs before the harm build, both before the search
                    ' starts, and every rebuild inside the loop repeats that order.
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futHarmLooks, addCounts, panel)
                    For lookIdx = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            Select Case looks(lookIdx).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' The search continues only while both futility lower bounds
                                    ' at this stage are finite (their absolute value is not
                                    ' infiniteBound) and the negated efficacy-futility bound is
                                    ' greater than the harm-futility bound. Otherwise it stops at
                                    ' this stage. And evaluates all three tests. A TestDirection
                                    ' other than 0 or 1 neither stops the search nor raises the
                                    ' count, so the loop runs through every interim stage without
                                    ' rebuilding.
                                    If Not (Math.Abs(effLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) <> infiniteBound And Math.Abs(harmLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) <> infiniteBound And -effLooks(lookIdx).Del(1).EffectiveBoundLow(idx) > harmLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) Then
                                        Exit For
                                    End If
                                    ' Example with NumStages 3: if both futility bounds at stage 1
                                    ' are finite and cross as required but stage 2 fails the test,
                                    ' addCounts(0) ends at 1 and each builder runs twice.
                                    addCounts(lookIdx) += 1
                                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addCounts, panel)
                                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futHarmLooks, addCounts, panel)
                                Case 1
                                    ' This is the mirror image of direction 0: the
                                    ' efficacy-futility bound must be below the negated
                                    ' harm-futility bound.
                                    If Not (Math.Abs(effLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) <> infiniteBound And Math.Abs(harmLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) <> infiniteBound And effLooks(lookIdx).Del(1).EffectiveBoundLow(idx) < -harmLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) Then
                                        Exit For
                                    End If
                                    addCounts(lookIdx) += 1
                                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addCounts, panel)
                                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futHarmLooks, addCounts, panel)
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeSpendingTables(1, effLooks, futEffLooks, addCounts, panel)
                    BoundaryCalculator.ComputeSpendingTables(2, harmLooks, futHarmLooks, addCounts, panel)
                End If
                ' Only effLooks is cloned back. The harm and futility copies are read stage by
                ' stage in the loop below and are discarded with the local arrays when the case
                ' ends.
                For copyIdx As Integer = 0 To numStages + 1
                    looks(copyIdx) = CType(effLooks(copyIdx).Clone(), BoundaryCalculator.LookType)
                    looks(copyIdx).AlternativeHypo = looks(copyIdx).AlternativeHypoHold
                    looks(copyIdx).TestAlpha = looks(copyIdx).TestAlphaHold
                    looks(copyIdx).TestBeta = looks(copyIdx).TestBetaHold
                    ' Designs 6 and 9 set Sides to ConstantKeyValue(0) here, while the symmetric
                    ' designs 5 and 8 set ConstantKeyValue(8).
                    looks(copyIdx).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIdx = 0 To lastLook
                    For stage = 1 To looks(lookIdx).NumStages
                        Select Case looks(lookIdx).BoundaryEfficacySpending.TestDirection
                            Case 0
                                looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                ' Direction 0 negates the efficacy-side bounds into the lower
                                ' efficacy slot and the upper futility-efficacy slot. It keeps the
                                ' harm-side bounds as built, in the upper harm slot and the lower
                                ' futility-harm slot. Direction 1 is the mirror image and negates
                                ' the harm side instead.
                                looks(lookIdx).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                looks(lookIdx).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futEffLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futHarmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityHarmSpending)
                                ' The first SumSpending merges harm into efficacy, and the second
                                ' merges futility-harm into futility-efficacy. Both write into the
                                ' efficacy-side set, so the combined totals end up on the efficacy
                                ' and futility-efficacy sets.
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryHarmSpending, looks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryFutilityEfficacySpending, looks(lookIdx).BoundaryFutilityHarmSpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                ' The harm levels use the upper tail in direction 0 and the lower
                                ' tail in direction 1. In both directions this is the opposite
                                ' tail to the efficacy level at the same stage.
                                looks(lookIdx).BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                            Case 1
                                looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futEffLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futHarmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryFutilityHarmSpending, looks(lookIdx).BoundaryFutilityEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookIdx).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                        End Select
                    Next
                Next

            Case 7
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, effLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(0), looks, futLooks)
                addCounts = New Integer(looks(0).NumStages) {}
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next
                ' Designs 7-9 repeat designs 4-6 step for step, with ComputeLookBoundaries in
                ' place of ComputeSpendingTables.
                BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, addCounts, panel)
                For copyIdx As Integer = 0 To numStages + 1
                    looks(copyIdx) = CType(effLooks(copyIdx).Clone(), BoundaryCalculator.LookType)
                    looks(copyIdx).AlternativeHypo = looks(copyIdx).AlternativeHypoHold
                    looks(copyIdx).TestAlpha = looks(copyIdx).TestAlphaHold
                    looks(copyIdx).TestBeta = looks(copyIdx).TestBetaHold
                    looks(copyIdx).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIdx = 0 To lastLook
                    For stage = 1 To looks(lookIdx).NumStages
                        Select Case looks(lookIdx).BoundaryEfficacySpending.TestDirection
                            Case 0
                                looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                            Case 1
                                looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                        End Select
                    Next
                Next

            Case 8
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, effLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futLooks)
                addCounts = New Integer(looks(0).NumStages) {}
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next
                ' KeepOverlapped is taken from the futility-efficacy set of the futility copy.
                ' That copy still holds the set in its own slot as well as in the efficacy slot.
                If futLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, addCounts, panel)
                    For lookIdx = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            ' This is the same test as in design 5. The stage's lower bound, after
                            ' the latest ComputeLookBoundaries run, must be below
                            ' ConstantKeyValue(5) for the count to rise.
                            If Not (effLooks(lookIdx).Del(1).EffectiveBoundLow(idx) < ConstantTable2.ConstantKeyValue(5)) Then
                                Exit For
                            End If
                            addCounts(lookIdx) += 1
                            BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, addCounts, panel)
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futLooks, addCounts, panel)
                End If
                For copyIdx As Integer = 0 To numStages + 1
                    looks(copyIdx) = CType(effLooks(copyIdx).Clone(), BoundaryCalculator.LookType)
                    looks(copyIdx).AlternativeHypo = looks(copyIdx).AlternativeHypoHold
                    looks(copyIdx).TestAlpha = looks(copyIdx).TestAlphaHold
                    looks(copyIdx).TestBeta = looks(copyIdx).TestBetaHold
                    looks(copyIdx).Sides = ConstantTable2.ConstantKeyValue(8)
                Next
                For lookIdx = 0 To lastLook
                    For stage = 1 To looks(lookIdx).NumStages
                        looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                        looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                        looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                        looks(lookIdx).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                        BoundaryCalculator.ComputeTotalSpentCumulativeAt(stage, futLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                        looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = effLooks(lookIdx).Del(1).AlphaNom(stage)
                        looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(effLooks(lookIdx).Del(1).EffectiveBoundLow(stage))
                    Next
                Next

            Case 9
                Dim effLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futEffLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim harmLooks(numStages + 1) As BoundaryCalculator.LookType
                Dim futHarmLooks(numStages + 1) As BoundaryCalculator.LookType
                CopyLooksForEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, effLooks)
                CopyLooksForFutilityEfficacy(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futEffLooks)
                CopyLooksForHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, harmLooks)
                CopyLooksForFutilityHarm(numStages + 1, ConstantTable2.ConstantKeyValue(8), looks, futHarmLooks)
                addCounts = New Integer(looks(0).NumStages) {}
                For idx = 0 To looks(0).NumStages
                    addCounts(idx) = 0
                Next
                If futEffLooks(0).BoundaryFutilityEfficacySpending.KeepOverlapped = 0 Then
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futHarmLooks, addCounts, panel)
                    For lookIdx = 0 To lastLook
                        For idx = 1 To looks(0).NumStages - 1
                            Select Case looks(lookIdx).BoundaryEfficacySpending.TestDirection
                                Case 0
                                    ' This is the same crossing test as in design 6, applied to
                                    ' bounds from the latest ComputeLookBoundaries runs.
                                    If Not (Math.Abs(effLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) <> infiniteBound And Math.Abs(harmLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) <> infiniteBound And -effLooks(lookIdx).Del(1).EffectiveBoundLow(idx) > harmLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) Then
                                        Exit For
                                    End If
                                    addCounts(lookIdx) += 1
                                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addCounts, panel)
                                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futHarmLooks, addCounts, panel)
                                Case 1
                                    If Not (Math.Abs(effLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) <> infiniteBound And Math.Abs(harmLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) <> infiniteBound And effLooks(lookIdx).Del(1).EffectiveBoundLow(idx) < -harmLooks(lookIdx).Del(1).EffectiveBoundLow(idx)) Then
                                        Exit For
                                    End If
                                    addCounts(lookIdx) += 1
                                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addCounts, panel)
                                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futHarmLooks, addCounts, panel)
                            End Select
                        Next
                    Next
                Else
                    BoundaryCalculator.ComputeLookBoundaries(1, effLooks, futEffLooks, addCounts, panel)
                    BoundaryCalculator.ComputeLookBoundaries(2, harmLooks, futHarmLooks, addCounts, panel)
                End If
                For copyIdx As Integer = 0 To numStages + 1
                    looks(copyIdx) = CType(effLooks(copyIdx).Clone(), BoundaryCalculator.LookType)
                    looks(copyIdx).AlternativeHypo = looks(copyIdx).AlternativeHypoHold
                    looks(copyIdx).TestAlpha = looks(copyIdx).TestAlphaHold
                    looks(copyIdx).TestBeta = looks(copyIdx).TestBetaHold
                    looks(copyIdx).Sides = ConstantTable2.ConstantKeyValue(0)
                Next
                For lookIdx = 0 To lastLook
                    For stage = 1 To looks(lookIdx).NumStages
                        Select Case looks(lookIdx).BoundaryEfficacySpending.TestDirection
                            Case 0
                                ' The slot assignments, spending copies and sums for each
                                ' direction follow design 6 exactly, with bounds from
                                ' ComputeLookBoundaries.
                                looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityEfficacySpending.HighBoundZ(stage) = -effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                looks(lookIdx).BoundaryHarmSpending.HighBoundZ(stage) = harmLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityHarmSpending.LowBoundZ(stage) = harmLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futEffLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, harmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futHarmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryHarmSpending, looks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryFutilityEfficacySpending, looks(lookIdx).BoundaryFutilityHarmSpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryEfficacySpending.LowBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityEfficacySpending.HighBoundZ(stage))
                                looks(lookIdx).BoundaryHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryHarmSpending.HighBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityHarmSpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityHarmSpending.LowBoundZ(stage))
                            Case 1
                                looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage) = effLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage) = -harmLooks(lookIdx).Del(1).EffectiveBoundUp(stage)
                                looks(lookIdx).BoundaryFutilityHarmSpending.HighBoundZ(stage) = -harmLooks(lookIdx).Del(1).EffectiveBoundLow(stage)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, effLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, futEffLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                BoundaryCalculator.CopyLoSpentCumulativeAt(stage, harmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending)
                                BoundaryCalculator.CopyHiSpentCumulativeAt(stage, futHarmLooks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryFutilityHarmSpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryEfficacySpending, looks(lookIdx).BoundaryHarmSpending, looks(lookIdx).BoundaryEfficacySpending)
                                BoundaryCalculator.SumSpending(stage, looks(lookIdx).BoundaryFutilityHarmSpending, looks(lookIdx).BoundaryFutilityEfficacySpending, looks(lookIdx).BoundaryFutilityEfficacySpending)
                                looks(lookIdx).BoundaryEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryEfficacySpending.HighBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityEfficacySpending.NominalLevel(stage) = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityEfficacySpending.LowBoundZ(stage))
                                looks(lookIdx).BoundaryHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryHarmSpending.LowBoundZ(stage))
                                looks(lookIdx).BoundaryFutilityHarmSpending.NominalLevel(stage) = ApproximationMath.StandardNormalCdf(looks(lookIdx).BoundaryFutilityHarmSpending.HighBoundZ(stage))
                        End Select
                    Next
                Next
        End Select

        finalLook = 0
        lookIdx = 0
        ' Pass 1 fills table1, expected1 and expected2, and returns its power range through
        ' powerLower and powerUpper.
        ComputePowerTable(1, lookIdx, numStages, looks, finalLook, powerLower, powerUpper, expected1, expected2, numPoints, panel, meanSettings, powerType, infiniteBound, alphaFormat, powerFormat, probFormat, meanFormat, table1, rulers, header)
        powerLowerA = powerLower
        powerUpperA = powerUpper
        ' Example: with powerType 0 and a range of 0.78 to 0.82, powerA is 0.78. Any other
        ' powerType gives 0.82.
        If powerType = 0 Then
            powerA = powerLowerA
        Else
            powerA = powerUpperA
        End If
        ' During a search (searchMode not 0) the routine stops here after the first power table,
        ' unless targetDirection is 1 and the power already exceeds targetValue. Outside a search
        ' it always goes on to the second table, stores the results and writes the reports.
        If searchMode <> 0 AndAlso (targetDirection <> 1 OrElse Not (powerA > targetValue)) Then
            Exit Sub
        End If

        ' This pass reuses powerLower and powerUpper, so from here on they hold the second table's
        ' values. The first table's values survive only in powerLowerA and powerUpperA. Both
        ' ReportPowerTable calls at the end receive the second-pass values.
        ComputePowerTable(0, lookIdx, numStages, looks, finalLook, powerLower, powerUpper, expected3, expected4, numPoints, panel, meanSettings, powerType, infiniteBound, alphaFormat, powerFormat, probFormat, meanFormat, table2, rulers, header)
        powerLowerB = powerLower
        powerUpperB = powerUpper
        If powerType = 0 Then
            powerB = powerLowerB
        Else
            powerB = powerUpperB
        End If
        ' StoreResults receives the final stage count through lookIdx. lookIdx is reset to 0
        ' before the reports, which all describe looks(0).
        lookIdx = looks(0).NumStagesFinal
        ' StoreResults gets both selected powers, the totals n1 and n2, and the panels. It runs
        ' before any report section, so it does not depend on the show flags.
        StoreResults(resultIndex, solveFor, searchMode, targetValue, n1, n2, powerA, powerB, lookIdx, finalLook, looks, testAlpha, boundaryScale, sizeFormat, boundFormat, rulers, panels, header)
        ' The page title is set once, after StoreResults, so every report section written below
        ' shares it.
        header.PageTitleSettings.Title = StringTable.GetText(792084)
        lookIdx = 0
        If showBoundaries <> 0 Then
            ' The sections are written in the order of these calls: boundaries, plots, boundary
            ' detail, alpha spending, spending sets, beta spending, and then the two power tables.
            ReportBoundaries(lookIdx, finalLook, numStages, looks, rulers, infiniteBound, boundFormat, probFormat, powerFormat, alphaFormat, reportObjects, header)
        End If
        ' Plots are built when any of the three plot options is on. plotFlags gets index 0 plus
        ' one slot per stage.
        If panels(ConstantTable2.ConstantHashValue(1740)).ValueArray(0) <> 0 Or panels(ConstantTable2.ConstantHashValue(1760)).ValueArray(0) <> 0 Or panels(ConstantTable2.ConstantHashValue(1721)).ValueArray(0) <> 0 Then
            plotFlags = New Integer(numStages) {}
            ' design goes to BuildPlots, and the plot section below is built from design.NumPlots1
            ' and design.WmfName1.
            BuildPlots(lookIdx, design, subjects, looks, infiniteBound, panel, panels, plotFlags)
        End If
        ' When BuildPlots did not run, NumPlots1 is read from design as it was passed in.
        If design.NumPlots1 > 0 Then
            ' Only slots 1 and 2 of the three-slot rulerSet are laid out. Slot 0 keeps its default
            ' value.
            rulerSet = New PassStructures.RulerType(2) {}
            ArgumentPacker.SetRulerLayoutExtended(rulerSet(1), 2, ConstantTable2.ConstantKeyValue(11), ConstantTable2.ConstantKeyValue(50), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), 0, 0, 0, 0, 0, 0, 0)
            ArgumentPacker.SetRulerLayoutExtended(rulerSet(2), 7, ConstantTable2.ConstantKeyValue(142), ConstantTable2.ConstantKeyValue(68), ConstantTable2.ConstantKeyValue(143), ConstantTable2.ConstantKeyValue(144), ConstantTable2.ConstantKeyValue(132), ConstantTable2.ConstantKeyValue(145), ConstantTable2.ConstantKeyValue(146), 0, 0, 0, 0, 0, 0, 0)
            header.PictureSizeFlag = 9
            header.FirstSectionTitle = 1
            ' New String(n - 1) creates exactly n elements, with indexes 0..n - 1, where n is the
            ' value of ConstantHashValue(76).
            plotNames = New String(ConstantTable2.ConstantHashValue(76) - 1) {}
            ' The header flags set just before apply to this plot section. InsertSectionPlots
            ' receives plotCount and plotNames together with the layout in rulerSet and the
            ' sections list.
            ArgumentPacker.InsertSectionPlots(design.NumPlots1, StringTable.GetText(792140), 2, ConstantTable2.ConstantHashValue(1358), 1, design.WmfName1, plotCount, plotNames, rulerSet, sections, header)
        End If
        If showBoundaryDetail <> 0 Then
            ReportBoundaryDetail(lookIdx, finalLook, numStages, looks, rulers, infiniteBound, boundFormat, probFormat, powerFormat, alphaFormat, zFormat, nominalFormat, reportObjects, header)
        End If
        If showAlphaSpending <> 0 Then
            ReportAlphaSpending(lookIdx, finalLook, numStages, looks, rulers, infiniteBound, boundFormat, probFormat, powerFormat, alphaFormat, reportObjects, testAlpha, sizeFormat, meanFormat, infoFormat, header)
        End If
        If showSpendingSets <> 0 Then
            ' Spending sets are reported with testAlpha and beta sets with testBeta. Both
            ' dispatchers choose the set numbers from GSDesign and boundaryScale.
            ReportSpendingSets(lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
        End If
        If showBetaSpending <> 0 Then
            ReportBetaSpendingSets(lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
        End If
        ' Pass 1 is reported before pass 0. Each pass has its own table and expected values, but
        ' both receive the second pass's powerLower and powerUpper.
        ReportPowerTable(1, lookIdx, numStages, looks, finalLook, powerLower, powerUpper, expected1, expected2, numPoints, randomSeed, useRandomSeed, panel, meanSettings, powerType, infiniteBound, alphaFormat, powerFormat, probFormat, meanFormat, table1, rulers, header)
        ReportPowerTable(0, lookIdx, numStages, looks, finalLook, powerLower, powerUpper, expected3, expected4, numPoints, randomSeed, useRandomSeed, panel, meanSettings, powerType, infiniteBound, alphaFormat, powerFormat, probFormat, meanFormat, table2, rulers, header)
    End Sub

    ''' <summary>
    ''' Reads one column of values. Rows 1 to 4 are taken as given, row 5 goes through RoundHalfAway
    ''' and is held at no less than ConstantKeyValue(0), and row 6 is taken as an absolute value.
    ''' values must have rows 1..6 for the column. resultCode and status are always 0 on return, and
    ''' both missing markers are set to ConstantKeyValue(9).
    ''' </summary>
    Private Sub ReadRowParameters(ByRef resultCode As Integer, ByRef status As Integer, ByRef column As Integer, ByRef missingA As Double,
                                  ByRef missingB As Double, ByRef value1 As Double, ByRef value2 As Double, ByRef spread As Double,
                                  ByRef extra1 As Double, ByRef extra2 As Double, ByRef value3 As Double, ByRef value4 As Double,
                                  ByRef roundedValue As Double, ByRef roundedCopy As Double, ByRef values(,) As Double,
                                  ByRef complement As Double, ByRef inputSet As PassStructures.EquivalenceInputSet)
        ' Both codes are cleared first, and nothing below changes them.
        resultCode = 0
        status = 0
        value1 = values(1, column)
        value2 = values(2, column)
        value3 = values(3, column)
        value4 = values(4, column)
        ' Row 5 is rounded before the clamp, so the clamp compares the rounded value and not the
        ' raw entry.
        roundedValue = NumericHelpers.RoundHalfAway(values(5, column))
        ' A rounded value below ConstantKeyValue(0) is raised to it. roundedCopy then takes the
        ' clamped value, so the two outputs always agree.
        If roundedValue < ConstantTable2.ConstantKeyValue(0) Then
            roundedValue = ConstantTable2.ConstantKeyValue(0)
        End If
        roundedCopy = roundedValue
        ' Row 6 keeps its size but drops its sign: an entry of -3 and an entry of 3 both give a
        ' spread of 3.
        spread = Math.Abs(values(6, column))
        ' The complement is taken from row 4 as read, before any other adjustment.
        complement = ConstantTable2.ConstantKeyValue(0) - value4
        missingA = ConstantTable2.ConstantKeyValue(9)
        missingB = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Fills the stage sample sizes and information of one look from the totals at index 0. A
    ''' group-1 total of 200 with a stage proportion of 0.25 gives 50 at that stage. InfoMaxVal is
    ''' the same at every stage because it uses only the design sigmas and the group totals. InfoVal
    ''' scales it by the stage proportion. Sample1Size, Sample2Size and InfoPropsAct must already be
    ''' allocated to NumStages. Any existing InfoVal array is replaced.
    ''' </summary>
    Private Sub ComputeInformation(ByRef look As BoundaryCalculator.LookType, ByRef varEstType As Integer)
        Dim lastStage As Integer
        Dim stageNum As Integer
        ' Both arrays are created fresh, so values from any earlier call are discarded and index 0
        ' of InfoVal stays zero.
        look.InfoVal = New Double(look.NumStages) {}
        look.InfoMaxVal = New Double(look.NumStages) {}
        lastStage = look.NumStages
        For stageNum = 1 To lastStage
            look.Sample1Size(stageNum) = look.Sample1Size(0) * look.InfoPropsAct(stageNum)
            look.Sample2Size(stageNum) = look.Sample2Size(0) * look.InfoPropsAct(stageNum)
            ' Example: sigmas 10 and 10 with totals 100 and 100 give a variance term of 100/100 +
            ' 100/100 = 2. Every stage then gets ConstantKeyValue(0) divided by 2, provided the
            ' guards in ComputeMeansInformationValue pass.
            look.InfoMaxVal(stageNum) = ComputeMeansInformationValue(look.Sig1K(0), look.Sig2K(0), look.Sample1Size(0), look.Sample2Size(0))
            ' InfoVal follows the proportion: with InfoMaxVal 40 and a stage proportion of 0.25,
            ' that stage gets 10.
            look.InfoVal(stageNum) = look.InfoPropsAct(stageNum) * look.InfoMaxVal(stageNum)
        Next
        ' Index 0 mirrors the last stage. With NumStages 0 the loop is skipped, and index 0 stays
        ' at the zero of the new array.
        look.InfoMaxVal(0) = look.InfoMaxVal(look.NumStages)
    End Sub

    ''' <summary>
    ''' Clones indexes 0..count inclusive, so both arrays need an upper bound of at least count.
    ''' sides is not used.
    ''' </summary>
    Private Sub CopyLooks(count As Integer, sides As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        ' Each target entry is replaced by the result of the source's Clone, not merged with what
        ' the target held before.
        For lookNum As Integer = 0 To count
            target(lookNum) = CType(source(lookNum).Clone(), BoundaryCalculator.LookType)
        Next
    End Sub

    ''' <summary>
    ''' Prepares a one-sided copy for the boundary builder. It sets Sides to the one-sided constant
    ''' and AlternativeHypo to 2, and splits the alpha by sides: TestAlpha 0.05 with sides 2 gives
    ''' 0.025. Callers restore these three fields from the Hold values afterwards.
    ''' </summary>
    Private Sub CopyLooksForEfficacy(count As Integer, sides As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For lookNum As Integer = 0 To count
            target(lookNum) = CType(source(lookNum).Clone(), BoundaryCalculator.LookType)
            target(lookNum).Sides = ConstantTable2.ConstantKeyValue(0)
            ' The division is on Double values, so a sides of 0 gives an infinite or NaN TestAlpha
            ' instead of raising an error.
            target(lookNum).TestAlpha = target(lookNum).TestAlpha / sides
            ' Every working copy reaches the builders with AlternativeHypo 2. The copy-back loops
            ' restore the chosen direction from AlternativeHypoHold.
            target(lookNum).AlternativeHypo = 2
        Next
    End Sub

    ''' <summary>
    ''' Prepares the harm working copies the same way as the efficacy ones: one-sided Sides, alpha
    ''' split by sides and AlternativeHypo 2. In addition, it swaps the harm spending into the
    ''' efficacy slot.
    ''' </summary>
    Private Sub CopyLooksForHarm(count As Integer, sides As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For lookNum As Integer = 0 To count
            target(lookNum) = CType(source(lookNum).Clone(), BoundaryCalculator.LookType)
            target(lookNum).Sides = ConstantTable2.ConstantKeyValue(0)
            target(lookNum).TestAlpha = target(lookNum).TestAlpha / sides
            target(lookNum).AlternativeHypo = 2
            ' The boundary builder works on the efficacy slot, so the harm spending is cloned into
            ' it. Harm results are later read from this copy's BoundaryEfficacySpending.
            target(lookNum).BoundaryEfficacySpending = CType(target(lookNum).BoundaryHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Prepares the futility-efficacy copies with the same one-sided settings, but uses the beta
    ''' budget, split by sides, as the builder's alpha. Example: TestBeta 0.2 with sides 2 gives
    ''' TestAlpha 0.1.
    ''' </summary>
    Private Sub CopyLooksForFutilityEfficacy(count As Integer, sides As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For lookNum As Integer = 0 To count
            target(lookNum) = CType(source(lookNum).Clone(), BoundaryCalculator.LookType)
            target(lookNum).Sides = ConstantTable2.ConstantKeyValue(0)
            ' Futility uses the beta budget. TestBeta divided by sides is placed in TestAlpha,
            ' which is the field the builder reads.
            target(lookNum).TestAlpha = target(lookNum).TestBeta / sides
            target(lookNum).AlternativeHypo = 2
            ' As with harm, the futility spending is moved into the efficacy slot so the same
            ' builder can compute it.
            target(lookNum).BoundaryEfficacySpending = CType(target(lookNum).BoundaryFutilityEfficacySpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Combines both futility-harm changes: the beta budget split by sides goes into TestAlpha, and
    ''' the futility-harm spending is cloned into the efficacy slot.
    ''' </summary>
    Private Sub CopyLooksForFutilityHarm(count As Integer, sides As Double, ByRef source() As BoundaryCalculator.LookType, ByRef target() As BoundaryCalculator.LookType)
        For lookNum As Integer = 0 To count
            target(lookNum) = CType(source(lookNum).Clone(), BoundaryCalculator.LookType)
            target(lookNum).Sides = ConstantTable2.ConstantKeyValue(0)
            target(lookNum).TestAlpha = target(lookNum).TestBeta / sides
            target(lookNum).AlternativeHypo = 2
            ' The futility-harm set also stays in its own slot of the copy. Only the efficacy slot
            ' is overwritten.
            target(lookNum).BoundaryEfficacySpending = CType(target(lookNum).BoundaryFutilityHarmSpending.Clone(), BoundaryCalculator.SpendingFnType)
        Next
    End Sub

    ''' <summary>
    ''' Returns ConstantKeyValue(0) divided by proportion * (ConstantKeyValue(0) - proportion) /
    ''' sampleSize. Both divisions are guarded: a sample size or variance not above
    ''' ConstantKeyValue(5) falls back. The result is then ConstantKeyValue(9), the same marker
    ''' ReadRowParameters assigns to missing values.
    ''' </summary>
    Private Function ComputeInformationValue(proportion As Double, sampleSize As Double) As Double
        Dim variance As Double
        ' The sample-size test is strict, so a size equal to ConstantKeyValue(5) also takes the
        ' fallback.
        If sampleSize > ConstantTable2.ConstantKeyValue(5) Then
            variance = proportion * (ConstantTable2.ConstantKeyValue(0) - proportion) / sampleSize
        Else
            ' The fallback equals the threshold of the next test, which is also strict. A failed
            ' size check therefore always ends in the ConstantKeyValue(9) marker.
            variance = ConstantTable2.ConstantKeyValue(5)
        End If
        Dim information As Double
        If variance > ConstantTable2.ConstantKeyValue(5) Then
            ' The information moves opposite to the variance: halving the variance doubles the
            ' result.
            information = ConstantTable2.ConstantKeyValue(0) / variance
        Else
            information = ConstantTable2.ConstantKeyValue(9)
        End If
        Return information
    End Function

    ''' <summary>
    ''' Returns ConstantKeyValue(0) divided by sigma1^2 / n1 + sigma2^2 / n2, with the same guards
    ''' and ConstantKeyValue(9) marker as ComputeInformationValue.
    ''' </summary>
    Private Function ComputeMeansInformationValue(sigma1 As Double, sigma2 As Double, n1 As Double, n2 As Double) As Double
        ' Because the variance starts at the threshold, the variance test below also fails when
        ' either size fails its check, and the marker is returned.
        Dim variance As Double = ConstantTable2.ConstantKeyValue(5)
        ' AndAlso skips the n2 check once n1 has failed. Both sizes must pass before the variance
        ' is computed.
        If n1 > ConstantTable2.ConstantKeyValue(5) AndAlso n2 > ConstantTable2.ConstantKeyValue(5) Then
            ' Example: sigma1 4, sigma2 6, n1 16 and n2 36 give 16/16 + 36/36 = 2.
            variance = sigma1 * sigma1 / n1 + sigma2 * sigma2 / n2
        End If
        If variance > ConstantTable2.ConstantKeyValue(5) Then
            Return ConstantTable2.ConstantKeyValue(0) / variance
        End If
        Return ConstantTable2.ConstantKeyValue(9)
    End Function

    ''' <summary>
    ''' Designs with a single boundary set report set 0. Designs 3, 6 and 9 report sets 1 to 3 on
    ''' boundaryScale 0 and only set 1 on any other scale.
    ''' </summary>
    Private Sub ReportSpendingSets(ByRef lookIdx As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType,
                                   ByRef finalLook As Integer, ByRef boundaryScale As Integer, ByRef testAlpha As Double,
                                   ByRef sizeFormat As String, ByRef boundFormat As String, ByRef alphaFormat As String,
                                   ByRef nominalFormat As String, ByRef betaFormat As String, ByRef reportObjects() As Object,
                                   ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        Dim setNumber As Integer
        ' A GSDesign outside 1..9 matches no case, and then no spending set is written.
        Select Case looks(0).GSDesign
            Case 1
                setNumber = 0
                ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 2
                setNumber = 0
                ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 3
                ' On scale 0, sets 1, 2 and 3 are written in that order, each by its own
                ' ReportSpendingSet call with the same formats and rulers.
                If boundaryScale = 0 Then
                    setNumber = 1
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 2
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 3
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                Else
                    setNumber = 1
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                End If
            Case 4
                setNumber = 0
                ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 5
                setNumber = 0
                ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 6
                If boundaryScale = 0 Then
                    setNumber = 1
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 2
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 3
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                Else
                    setNumber = 1
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                End If
            Case 7
                setNumber = 0
                ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 8
                setNumber = 0
                ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 9
                If boundaryScale = 0 Then
                    setNumber = 1
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 2
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 3
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                Else
                    setNumber = 1
                    ReportSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testAlpha, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Same layout as the alpha spending sets, except that designs 3, 6 and 9 report only sets 1
    ''' and 2 on boundaryScale 0.
    ''' </summary>
    Private Sub ReportBetaSpendingSets(ByRef lookIdx As Integer, ByRef numStages As Integer, ByRef looks() As BoundaryCalculator.LookType,
                                       ByRef finalLook As Integer, ByRef boundaryScale As Integer, ByRef testBeta As Double,
                                       ByRef sizeFormat As String, ByRef boundFormat As String, ByRef alphaFormat As String,
                                       ByRef nominalFormat As String, ByRef betaFormat As String, ByRef reportObjects() As Object,
                                       ByRef rulers() As PassStructures.RulerType, ByRef header As PassStructures.HeType)
        Dim setNumber As Integer
        ' Designs 1, 2, 4, 5, 7 and 8 report set 0, as in the alpha dispatcher, with testBeta in
        ' place of testAlpha.
        Select Case looks(0).GSDesign
            Case 1
                setNumber = 0
                ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 2
                setNumber = 0
                ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 3
                ' On scale 0 only two beta sections are written here, where the alpha dispatcher
                ' writes three.
                If boundaryScale = 0 Then
                    setNumber = 1
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 2
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                Else
                    setNumber = 1
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                End If
            Case 4
                setNumber = 0
                ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 5
                setNumber = 0
                ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 6
                If boundaryScale = 0 Then
                    setNumber = 1
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 2
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                Else
                    setNumber = 1
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                End If
            Case 7
                setNumber = 0
                ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 8
                setNumber = 0
                ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
            Case 9
                If boundaryScale = 0 Then
                    setNumber = 1
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                    setNumber = 2
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                Else
                    setNumber = 1
                    ReportBetaSpendingSet(setNumber, lookIdx, numStages, looks, finalLook, boundaryScale, testBeta, sizeFormat, boundFormat, alphaFormat, nominalFormat, betaFormat, reportObjects, rulers, header)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Writes one power table, for pass 1 or pass 0, with one row per stage from table rows
    ''' 1..numRows. Columns 2 and 3 of table are never printed. rowCount is reset to 0 and ends
    ''' equal to numRows.
    ''' </summary>
    Private Sub ReportPowerTable(ByRef passFlag As Integer, ByRef lookIdx As Integer, ByRef numRows As Integer, ByRef looks() As BoundaryCalculator.LookType,
                                 ByRef rowCount As Integer, ByRef powerLower As Double, ByRef powerUpper As Double, ByRef expectedValue As Double,
                                 ByRef expectedOther As Double, ByRef numPoints As Integer, ByRef randomSeed As Double, ByRef useRandomSeed As Boolean,
                                 ByRef panel As PASS_2025.PanelFrm, ByRef meanSettings As BoundaryCalculator.GSMeanType, ByRef powerType As Integer,
                                 ByRef infiniteBound As Double, ByRef alphaFormat As String, ByRef powerFormat As String, ByRef probFormat As String,
                                 ByRef meanFormat As String, ByRef table(,) As Object, ByRef rulers() As PassStructures.RulerType,
                                 ByRef header As PassStructures.HeType)
        ' delIndex 1 follows the rule that the single delta sits in Del(1).
        Dim delIndex As Integer = 1
        Dim headerShown As Integer = 0
        ' rowCount is ByRef, and the caller passes finalLook here, so resetting it also resets the
        ' caller's variable.
        rowCount = 0
        ' With numRows 0 the loop does not run. No heading block is written, only the footer lines
        ' and the table finish.
        For row As Integer = 1 To numRows
            ' This is true only on the first row, since rowCount and headerShown both change on
            ' it. The heading block is therefore written once per table.
            If rowCount = 0 Or headerShown = 0 Then
                headerShown = 1
                If passFlag = 0 Then
                    Select Case looks(0).AlternativeHypo
                        Case 1
                            ArgumentPacker.SetReportTitle(StringTable.GetText(939184), 0, header)
                        Case Else
                            ArgumentPacker.SetReportTitle(StringTable.GetText(939257), 0, header)
                    End Select
                Else
                    ' The delta is appended with &, so VB converts it to text under the current
                    ' culture. A delta of 2 appears as 2.
                    ArgumentPacker.SetReportTitle(StringTable.GetText(939205) & looks(lookIdx).Del(delIndex).Delta, 0, header)
                End If
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(939431), 0, TextFormatter.FormatValue(numPoints, 0), 0, header, 3)
                ArgumentPacker.AddSubheading1Indexed(PseudoRandom.DescribeSeed(randomSeed, useRandomSeed, StringTable.GetText(962931)), 2, header, 3)
                BoundaryCalculator.ValidateLookupBindings(looks(0), header)
                BoundaryCalculator.ValidateLookupDesign(powerType, looks(0), header)
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(962708), 0, looks(0).AltHypoStr, 0, header, 3)
                ' The margin line is written in both passes, ahead of the pass-specific mean
                ' lines.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(939393), 0, looks(0).NoninferiorityMargin, 0, header, 3)
                ' Pass 0 describes the null hypothesis, with the margin added for AlternativeHypo
                ' 1 and subtracted otherwise. Pass 1 shows the design means and the delta.
                If passFlag = 0 Then
                    Select Case looks(0).AlternativeHypo
                        Case 1
                            ' Example for AlternativeHypo 1: SecondMoment 8 and margin 1 give the
                            ' values 8, 8 and 1 and the sum 9 between the connecting strings. The
                            ' Case Else line would show 8 - 1 = 7 instead.
                            ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(963095), 0, looks(0).Del(delIndex).SecondMoment & StringTable.GetText(951773) & looks(0).Del(delIndex).SecondMoment & StringTable.GetText(951753) & looks(0).NoninferiorityMargin & StringTable.GetText(951927) & (looks(0).Del(delIndex).SecondMoment + looks(0).NoninferiorityMargin), 0, header, 3)
                        Case Else
                            ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(963095), 0, looks(0).Del(delIndex).SecondMoment & StringTable.GetText(951915) & looks(0).Del(delIndex).SecondMoment & StringTable.GetText(950717) & looks(0).NoninferiorityMargin & StringTable.GetText(951927) & (looks(0).Del(delIndex).SecondMoment - looks(0).NoninferiorityMargin), 0, header, 3)
                    End Select
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(950973), 0, looks(0).Del(delIndex).SecondMoment, 0, header, 3)
                    Select Case looks(0).AlternativeHypo
                        Case 1
                            ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(981254), 0, StringTable.GetText(981375) & looks(0).NoninferiorityMargin, 0, header, 3)
                        Case Else
                            ' Here the margin is printed negated, so a margin of 1 shows as -1
                            ' after the prefix text.
                            ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(981254), 0, StringTable.GetText(981319) & -looks(0).NoninferiorityMargin, 0, header, 3)
                    End Select
                Else
                    ' Pass 1 prints the two design means and Del(1).Delta, their difference.
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(963095), 0, looks(0).Del(delIndex).FirstMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(950973), 0, looks(0).Del(delIndex).SecondMoment, 0, header, 3)
                    ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetText(981254), 0, looks(0).Del(delIndex).Delta, 0, header, 3)
                End If

                ' The column titles must match the packer used for each row below: four columns
                ' for design 1, six for designs 2, 3, 4 and 7, and ten for designs 5, 6, 8 and 9.
                Select Case looks(0).GSDesign
                    Case 1
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(981431), 0, StringTable.GetText(981382), 0, header)
                        ArgumentPacker.AddColumnTitlesFour(StringTable.GetText(981503), 0, StringTable.GetText(981493), 0, StringTable.GetText(981382), 0, StringTable.GetText(981475), 0, header)
                    Case 2, 3
                        If looks(0).GSDesign = 2 Then
                            ' This write persists in looks(0) after the report. For designs 2, 5
                            ' and 8, the later ReportPowerTable call and the caller see
                            ' AlternativeHypo 2. Those designs start at 0, which takes the same
                            ' Case Else branches in the title and subheading selects here.
                            looks(0).AlternativeHypo = 2
                        End If
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(981471), 0, StringTable.GetText(981560), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(981503), 0, StringTable.GetText(981493), 0, StringTable.GetText(981382), 0, StringTable.GetText(981475), 0, StringTable.GetText(981382), 0, StringTable.GetText(981475), 0, header)
                    Case 4
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(981549), 0, StringTable.GetText(992716), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(981503), 0, StringTable.GetText(981493), 0, StringTable.GetText(981382), 0, StringTable.GetText(981475), 0, StringTable.GetText(981382), 0, StringTable.GetText(981475), 0, header)
                    Case 5, 6
                        If looks(0).GSDesign = 5 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        If looks(0).AlternativeHypo = 2 Then
                            ' Designs 5 and 8 always get the AlternativeHypo 2 titles, because
                            ' they are set to 2 just before. Designs 6 and 9 get them only when
                            ' their direction is 2.
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(992904), 0, "", 0, "", 0, "", 0, StringTable.GetText(985944), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(985934), 0, "", 0, "", 0, "", 0, StringTable.GetText(986024), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetText(981471), 0, "", 0, StringTable.GetText(986014), 0, "", 0, StringTable.GetText(985987), 0, "", 0, StringTable.GetText(986094), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetText(981503), 0, StringTable.GetText(981493), 0, StringTable.GetText(986063), 0, StringTable.GetText(986051), 0, StringTable.GetText(986063), 0, StringTable.GetText(986051), 0, StringTable.GetText(986063), 0, StringTable.GetText(986051), 0, StringTable.GetText(986063), 0, StringTable.GetText(986051), 0, header)
                    Case 7
                        ArgumentPacker.AddColumnTitlesFour("", 0, "", 0, StringTable.GetText(981549), 0, StringTable.GetText(992716), 0, header)
                        ArgumentPacker.AddColumnTitlesSix(StringTable.GetText(981503), 0, StringTable.GetText(981493), 0, StringTable.GetText(981382), 0, StringTable.GetText(981475), 0, StringTable.GetText(981382), 0, StringTable.GetText(981475), 0, header)
                    Case 8, 9
                        If looks(0).GSDesign = 8 Then
                            looks(0).AlternativeHypo = 2
                        End If
                        If looks(0).AlternativeHypo = 2 Then
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(992904), 0, "", 0, "", 0, "", 0, StringTable.GetText(985944), 0, header)
                        Else
                            ArgumentPacker.AddColumnTitlesSeven("", 0, "", 0, StringTable.GetText(985934), 0, "", 0, "", 0, "", 0, StringTable.GetText(986024), 0, header)
                        End If
                        ArgumentPacker.AddColumnTitlesNine("", 0, "", 0, StringTable.GetText(981471), 0, "", 0, StringTable.GetText(986014), 0, "", 0, StringTable.GetText(985987), 0, "", 0, StringTable.GetText(986094), 0, header)
                        ArgumentPacker.AddColumnTitlesTen(StringTable.GetText(981503), 0, StringTable.GetText(981493), 0, StringTable.GetText(986063), 0, StringTable.GetText(986051), 0, StringTable.GetText(986063), 0, StringTable.GetText(986051), 0, StringTable.GetText(986063), 0, StringTable.GetText(986051), 0, StringTable.GetText(986063), 0, StringTable.GetText(986051), 0, header)
                End Select
            End If

            rowCount += 1
            Select Case looks(0).GSDesign
                Case 1
                    ' Design 1 prints columns 0, 1, 4 and 5. The six-column designs add 6 and 7,
                    ' and the ten-column designs add 8 and 9, then the ConstantHashValue(4) and
                    ' ConstantHashValue(3) columns in that order.
                    ArgumentPacker.PackConvertedFour(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, header, "", 0)
                Case 2, 3
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, header, "", 0)
                Case 4
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, header, "", 0)
                Case 5, 6
                    ArgumentPacker.PackConvertedTen(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, table(row, 8), 0, table(row, 9), 0, table(row, ConstantTable2.ConstantHashValue(4)), 0, table(row, ConstantTable2.ConstantHashValue(3)), 0, header, "", 0)
                Case 7
                    ArgumentPacker.PackConvertedSix(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, header, "", 0)
                Case 8, 9
                    ArgumentPacker.PackConvertedTen(table(row, 0), 0, table(row, 1), 0, table(row, 4), 0, table(row, 5), 0, table(row, 6), 0, table(row, 7), 0, table(row, 8), 0, table(row, 9), 0, table(row, ConstantTable2.ConstantHashValue(4)), 0, table(row, ConstantTable2.ConstantHashValue(3)), 0, header, "", 0)
            End Select
        Next

        ' The footer opens with a fixed line, and a blank line separates it from the line that
        ' depends on powerType.
        ArgumentPacker.AddFooter1Indexed(StringTable.GetText(984241), 0, header, 0)
        ' Only a powerType other than 1 prints expectedValue in the footer.
        If powerType = 1 Then
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(989297), 0, header, 0)
        Else
            ArgumentPacker.AddFooter1Indexed("", 0, header, 0)
            ' expectedValue is appended with &, so it prints at full precision under the current
            ' culture, not through meanFormat.
            ArgumentPacker.AddFooter1Indexed(StringTable.GetText(989400) & expectedValue, 0, header, 0)
        End If
        ArgumentPacker.FinishReportTable(header, 1, -1, "", "", 0, PASS_2025.Enums._Precision.Auto, ConstantTable2.ConstantFlagValue(0), ConstantTable2.ConstantFlagValue(1), ConstantTable2.ConstantFlagValue(2), 1, ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(1), ConstantTable2.ConstantFlagValue(1), ConstantTable2.ConstantFlagValue(1), ConstantTable2.ConstantFlagValue(2), ConstantTable2.ConstantFlagValue(2))
    End Sub

    ''' <summary>
    ''' Returns an empty string up to and including lastStage. After that stage the value is
    ''' formatted, unless it equals the ConstantKeyValue(9) marker, in which case the result is
    ''' Nothing rather than "".
    ''' </summary>
    Private Function FormatIfAfterStage(ByRef stageNum As Integer, ByRef lastStage As Integer, ByRef value As Double, ByRef pattern As String) As String
        Dim result As String
        ' Example with lastStage 3: stage 2 or 3 gives an empty string, and stage 4 gives the
        ' formatted value.
        If stageNum <= lastStage Then
            result = ""
        ElseIf value <> ConstantTable2.ConstantKeyValue(9) Then
            result = TextFormatter.FormatWithPattern(value, pattern)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Sets the direction of each boundary line by design. Designs 1-3 use slots 2 and 3, designs
    ''' 4-6 slots 2 to 5, and designs 7-9 slots 4 and 5, with the one-sided designs setting only
    ''' some of them. For the directional designs, the AlternativeHypo 1 values are the opposites of
    ''' the AlternativeHypo 2 values. Any other AlternativeHypo, and any slot not named, keeps its
    ''' previous value.
    ''' </summary>
    Private Sub SetLineDirections(ByRef inputs As ChartModel.SpInParmsType, ByRef looks() As BoundaryCalculator.LookType)
        With inputs.GSParms
            ' altHypo is read once. Designs 2, 5 and 8 ignore it and set fixed directions, so the
            ' 2 that ReportPowerTable writes for those designs changes nothing here.
            Dim altHypo As Integer = looks(0).AlternativeHypo
            Select Case looks(0).GSDesign
                Case 1
                    Select Case altHypo
                        Case 1
                            ' Design 1 sets only slot 2: 0 for AlternativeHypo 1 and 1 for
                            ' AlternativeHypo 2.
                            .LineUpDown(2) = 0
                        Case 2
                            .LineUpDown(2) = 1
                    End Select
                Case 2
                    .LineUpDown(2) = 1
                    .LineUpDown(3) = 0
                Case 3
                    Select Case altHypo
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(3) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(3) = 0
                    End Select
                Case 4
                    Select Case altHypo
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(4) = 1
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(4) = 0
                    End Select
                Case 5
                    ' Design 5 sets all four slots, pairing slot 2 against slot 4 and slot 3
                    ' against slot 5, with opposite directions in each pair.
                    .LineUpDown(2) = 1
                    .LineUpDown(4) = 0
                    .LineUpDown(3) = 0
                    .LineUpDown(5) = 1
                Case 6
                    Select Case altHypo
                        Case 1
                            .LineUpDown(2) = 0
                            .LineUpDown(4) = 1
                            .LineUpDown(3) = 1
                            .LineUpDown(5) = 0
                        Case 2
                            .LineUpDown(2) = 1
                            .LineUpDown(4) = 0
                            .LineUpDown(3) = 0
                            .LineUpDown(5) = 1
                    End Select
                Case 7
                    Select Case altHypo
                        Case 1
                            ' Design 7 sets only slot 4. For the same direction, its values are
                            ' the opposite of design 1's value in slot 2.
                            .LineUpDown(4) = 1
                        Case 2
                            .LineUpDown(4) = 0
                    End Select
                Case 8
                    .LineUpDown(4) = 0
                    .LineUpDown(5) = 1
                Case 9
                    Select Case altHypo
                        Case 1
                            .LineUpDown(4) = 1
                            .LineUpDown(5) = 0
                        Case 2
                            .LineUpDown(4) = 0
                            .LineUpDown(5) = 1
                    End Select
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Copies the design settings and the four spending functions. Stage arrays, information and
    ''' sample sizes are not copied. Arrays are allocated after the copy, sized by the NumStages
    ''' just copied, so the target arrays match the source length.
    ''' </summary>
    Private Sub CopyLookSettings(ByRef source As BoundaryCalculator.LookType, ByRef target As BoundaryCalculator.LookType)
        ' Only the listed fields are copied. The Hold fields, Del, the delta fields, the sigmas,
        ' the sample sizes and the information arrays stay as they were on the target.
        target.GSDesign = source.GSDesign
        target.NumStages = source.NumStages
        target.NumStagesData = source.NumStagesData
        target.AlternativeHypo = source.AlternativeHypo
        target.Sides = source.Sides
        target.TestAlpha = source.TestAlpha
        target.TestBeta = source.TestBeta
        BoundaryCalculator.CopySpendingFunction(source.BoundaryEfficacySpending, target.BoundaryEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryHarmSpending, target.BoundaryHarmSpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityEfficacySpending, target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.CopySpendingFunction(source.BoundaryFutilityHarmSpending, target.BoundaryFutilityHarmSpending)
        ' The source arrays also go through AllocateSpendingArrays on every call. When looks(0) is
        ' copied to NumStages targets, its arrays are passed through it NumStages times.
        BoundaryCalculator.AllocateSpendingArrays(source.NumStages, source.BoundaryEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(source.NumStages, source.BoundaryHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(source.NumStages, source.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(source.NumStages, source.BoundaryFutilityHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(target.NumStages, target.BoundaryEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(target.NumStages, target.BoundaryHarmSpending)
        BoundaryCalculator.AllocateSpendingArrays(target.NumStages, target.BoundaryFutilityEfficacySpending)
        BoundaryCalculator.AllocateSpendingArrays(target.NumStages, target.BoundaryFutilityHarmSpending)
    End Sub

End Module
