''' <summary>
''' The program's number tables: one table of Integers, one of Doubles and one of Singles. Each
''' spelling below reads one of the three; the spellings differ only in name (and NumericConstants
''' reads the same tables). Only values worked out from the code are held, each with a note of its
''' evidence. An index that is not held throws KeyNotFoundException naming the spelling and the
''' index, so a job that reaches an unknown value stops there instead of running on a wrong one.
''' </summary>
Module ConstantTable2

    ' Integer table.
    Friend Function ConstantHashValue(ByVal index As Integer) As Integer
        Return IntegerEntry("ConstantHashValue", index)
    End Function
    Friend Function IntConstant(ByVal index As Integer) As Integer
        Return IntegerEntry("IntConstant", index)
    End Function
    Friend Function atph(ByVal index As Integer) As Integer
        Return IntegerEntry("atph", index)
    End Function
    Friend Function IndexAt(ByVal index As Integer) As Integer
        Return IntegerEntry("IndexAt", index)
    End Function
    Friend Function GetConstant(ByVal index As Integer) As Integer
        Return IntegerEntry("GetConstant", index)
    End Function
    Friend Function GetValue(ByVal index As Integer) As Integer
        Return IntegerEntry("GetValue", index)
    End Function
    Friend Function IntValue(ByVal index As Integer) As Integer
        Return IntegerEntry("IntValue", index)
    End Function
    Friend Function ConstantEnumValue(ByVal index As Integer) As Integer
        Return IntegerEntry("ConstantEnumValue", index)
    End Function
    Friend Function ConstantBaseValue(ByVal index As Integer) As Integer
        Return IntegerEntry("ConstantBaseValue", index)
    End Function

    ' Double table.
    Friend Function ConstantKeyValue(ByVal index As Integer) As Double
        Return DoubleEntry("ConstantKeyValue", index)
    End Function
    Friend Function DoubleConstant(ByVal index As Integer) As Double
        Return DoubleEntry("DoubleConstant", index)
    End Function
    Friend Function DoubleValue(ByVal index As Integer) As Double
        Return DoubleEntry("DoubleValue", index)
    End Function
    Friend Function ValueAt(ByVal index As Integer) As Double
        Return DoubleEntry("ValueAt", index)
    End Function
    Friend Function atpk(ByVal index As Integer) As Double
        Return DoubleEntry("atpk", index)
    End Function

    ' Single table.
    Friend Function ConstantSingleValue(ByVal index As Integer) As Single
        Return SingleEntry("ConstantSingleValue", index)
    End Function
    Friend Function ConstantFloatValue(ByVal index As Integer) As Single
        Return SingleEntry("ConstantFloatValue", index)
    End Function
    Friend Function atpj(ByVal index As Integer) As Single
        Return SingleEntry("atpj", index)
    End Function
    Friend Function SingleValue(ByVal index As Integer) As Single
        Return SingleEntry("SingleValue", index)
    End Function
    Friend Function GetSingle(ByVal index As Integer) As Single
        Return SingleEntry("GetSingle", index)
    End Function
    Friend Function FloatConstant(ByVal index As Integer) As Single
        Return SingleEntry("FloatConstant", index)
    End Function
    Friend Function ConstantFlagValue(ByVal index As Integer) As Single
        Return SingleEntry("ConstantFlagValue", index)
    End Function
    Friend Function ConstantSetting(ByVal index As Integer) As Single
        Return SingleEntry("ConstantSetting", index)
    End Function

    ''' <summary>
    ''' The values are distinct. 0 to 331 are all taken (241 and 321, the two AssetBuilder palette
    ''' slots that no palette index names, went to FormBuilder's CHV(527) colinfo slots), so a value
    ''' worked out later for an index not listed here lies above 331. FormBuilder's decided values sit
    ''' in 332..380, 450 and 401..562 (colinfo slots 332..351, Case labels 353 and 360..362, item
    ''' numbers 401 up); ExpiryStatus's Case CHV(3960)+0..6 takes 370..376. AssetBuilder's 331-slot palette (slots 0..330) is read off InitPalette and
    ''' BuildTileMap: 0..181 generated, 182..196 F22, 197..210 and 239 F23, 211..225 F20, 226..237 the
    ''' shade-15 extras, 240..254 F21, 255 white, 256..314 the fixed colours in write order, 315..329
    ''' F5, 330 the top slot (F = family number in BuildTileMap). "machine" values are forced by the
    ''' XOR state machines, "array fill" values by sequential array stores, "decided" values by the use
    ''' named. The screen modules' Select Case bases and Case labels that no procedure is pinned to
    ''' sit in 8000..9020 (blocks of 20, above every procedure id = dispatch key + CH(15) <= 943).
    ''' </summary>
    Friend Function IntegerEntry(ByVal caller As String, ByVal index As Integer) As Integer
        Select Case index
            Case 0 : Return 0 ' machine: ButtonSetLoader.12.vb:263 ChartSerializer.4.vb:684 (+25)
            Case 1 : Return 1 ' machine: ApproximationMath.6.vb:62 BoundCalculator2.vb:177 (+16)
            Case 2 : Return 2 ' machine: Block15.vb:403 ButtonSetLoader.vb:83 (+23)
            Case 3 : Return 11 ' machine: ButtonSetLoader.vb:407 ChartSerializer.4.vb:555 (+10)
            Case 4 : Return 10 ' machine: CrMatchPairSolver.vb:73 DetailSolver.vb:54 (+7)
            Case 5 : Return 53 ' machine: PowerCalculator23.vb:8
            Case 6 : Return 7 ' machine: ApproximationMath.6.vb:392 CellMetricCalculator.vb:335 (+17)
            Case 7 : Return 4 ' machine: AlternateShapeCalculator.vb:59 ApproximationMath.6.vb:254 (+21)
            Case 8 : Return 6 ' machine: ApproximationMath.6.vb:392 ApproximationMath.6.vb:988 (+15)
            Case 9 : Return 31 ' machine: CrEventRateSolver.vb:92 ExtraPowerCalc.vb:43 (+11)
            Case 10 : Return 33 ' array fill: ColorChooserFrm.3.vb:72 ColorChooserFrm.3.vb:202 (+1)
            Case 11 : Return 161 ' machine: CellMetricCalculator.vb:93 PanelSolver3.vb:689 (+7)
            Case 12 : Return 3 ' machine: ButtonSetLoader.5.vb:497 ButtonSetLoader.vb:83 (+16)
            Case 13 : Return 317 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 3, placed after the fixed colours
            Case 14 : Return 117 ' machine: CrMatchPairSolver.vb:151
            Case 15 : Return 5 ' machine: ApproximationMath.6.vb:600 Block15.vb:768 (+16)
            Case 16 : Return 112 ' machine: SampleSizeMath.vb:311
            Case 17 : Return 118 ' machine: CrMatchPairSolver.vb:73 PassSolver.vb:41
            Case 18 : Return 14 ' machine: ApproximationMath.6.vb:62 Block15.vb:810 (+10)
            Case 19 : Return 35 ' array fill: ColorChooserFrm.3.vb:74 ColorChooserFrm.3.vb:204 (+1)
            Case 20 : Return 36 ' array fill: ColorChooserFrm.3.vb:75 ColorChooserFrm.3.vb:205 (+1)
            Case 21 : Return 39 ' array fill: ColorChooserFrm.3.vb:78 ColorChooserFrm.3.vb:208
            Case 22 : Return 37 ' array fill: ColorChooserFrm.3.vb:76 ColorChooserFrm.3.vb:206 (+1)
            Case 23 : Return 38 ' machine: SampleSizeCalculator9.vb:173
            Case 24 : Return 8 ' machine: Block15.vb:810 ChartSerializer.4.vb:555 (+6)
            Case 25 : Return 9 ' machine: ApproximationMath.6.vb:1088 Block15.vb:837 (+13)
            Case 26 : Return 16 ' machine: ChartSerializer.10.vb:126 CoxRegSolveFor.vb:300 (+3)
            Case 27 : Return 47 ' array fill: ColorChooserFrm.3.vb:90 ColorChooserFrm.3.vb:218
            Case 28 : Return 144 ' machine: CoxRegIRR.vb:305 CoxRegSolveFor.vb:361 (+3)
            Case 29 : Return 1001 ' decided: progress interval of ChartRenderer.18.vb:187, PlotDrawing.vb:70, CorrelationSimulator.vb:598 (Mod) and CorrelationClusterer.vb:75 (message count reset), WindowHelpers.vb:28 MemoryStream initial capacity (any positive size); OptionsFrm.2.designer.vb:766 SpinBox032.Value, within Minimum 1 .. Maximum CHV(4763)=10001 and on its Increment-100 grid from 1
            Case 30 : Return 28 ' machine: ButtonSetLoader.10.vb:156 DetailSolver.vb:133 (+16)
            Case 31 : Return 12 ' machine: Block15.vb:403 CellMetricCalculator.vb:157 (+8)
            Case 32 : Return 50 ' array fill: ColorChooserFrm.3.vb:97 ColorChooserFrm.3.vb:223
            Case 33 : Return 51 ' array fill: ColorChooserFrm.3.vb:98 ColorChooserFrm.3.vb:224
            Case 34 : Return 131 ' machine: CoxRegIRR.vb:22 CoxRegSolveFor.vb:21
            Case 35 : Return 132 ' machine: Spread.BuildLogRankCase.vb:79
            Case 36 : Return 133 ' machine: CoxRegIRR.vb:85 CoxRegIRR.vb:368
            Case 37 : Return 135 ' machine: CoxPowerCalc.vb:187
            Case 38 : Return 138 ' machine: Spread.BuildLogRankCase.vb:185
            Case 39 : Return 136 ' machine: CoxRegSolveFor.vb:207 Spread.BuildLogRankCase.vb:19
            Case 40 : Return 134 ' machine: clsCrsStudyMethods.vb:242
            Case 41 : Return 21 ' machine: DetailSolver.vb:54 ExactTrendTest.vb:268 (+6)
            Case 42 : Return 310 ' AssetBuilder fixed colour slot (write order after white 255), reordered: colcount and top slot of FormBuilder's CHV(575) branch (FormBuilder.vb:887) must exceed its slot CHV(274) (:1012), which must exceed CHV(299) (CHV(953) branch); AssetBuilder Case CHV(299) To CHV(42) stays ascending
            Case 43 : Return 311 ' decided: AssetBuilder fixed colour, shade-6 quad {43,301,518,750} (F2) = slots 311..314, the lowest of Case CHV(43) To CHV(750) (AssetBuilder.vb:398); slot under upperBound CHV(518) (MenuScreens.vb:1297, id 351) and colcount CHV(750) (FormBuilder.vb:616); was 312 (reordered with CHV(301), CHV(518))
            Case 44 : Return 99 ' AssetBuilder BuildTileMap shade-2 list: F13 = ramp 98 +1
            Case 45 : Return 91 ' AssetBuilder shade-8 list: F12 cyan 84+7; F12 Case v To CHV(524)
            Case 46 : Return 98 ' AssetBuilder: ramp start; ramps sit at 14,42,70,98,126,154 (14-slot gaps between cube blocks); F13 = v To 111; colour (98,190,0) F2 chartreuse
            Case 47 : Return 96 ' AssetBuilder shade-13 list: F12 = 84+12
            Case 48 : Return 13 ' machine: AlternateShapeCalculator.vb:59 CurveSolver.vb:322 (+6)
            Case 49 : Return 171 ' machine: ApproximationMath.8.vb:274 BlandAltmanHelpers.vb:231 (+28)
            Case 50 : Return 172 ' machine: BlandAltmanHelpers.vb:109 ChartSerializer.10.vb:126 (+22)
            Case 51 : Return 158 ' AssetBuilder shade-5 list: F17 = 154+4
            Case 52 : Return 173 ' machine: Block15.vb:900 C4AltCalculator.vb:88 (+29)
            Case 53 : Return 174 ' machine: ApproximationMath.6.vb:600 ArmParameterReader.vb:97 (+22)
            Case 54 : Return 156 ' AssetBuilder shade-3 list: F17 = 154+2
            Case 55 : Return 157 ' AssetBuilder shade-4 list: F17 = 154+3
            Case 56 : Return 152 ' machine: PowerCalculations8.vb:209 PowerCalculatorAlt.vb:272 (+2)
            Case 57 : Return 151 ' machine: PowerAnalysisHelpers.vb:371 PowerCalculations8.vb:805 (+3)
            Case 58 : Return 153 ' machine: PowerCalculations8.vb:347 PowerSearchOne2.vb:92 (+3)
            Case 59 : Return 154 ' machine: DetailSolver.vb:54 PowerAnalysisHelpers.vb:483 (+2)
            Case 60 : Return 159 ' AssetBuilder shade-6 list: F17 = 154+5
            Case 61 : Return 177 ' machine: ApproximationMath.6.vb:348 ApproximationMath.6.vb:1019 (+21)
            Case 62 : Return 178 ' machine: BuildSheet.vb:39 ChartSerializer.4.vb:555 (+9)
            Case 63 : Return 948 ' decided: FormLayoutModule.vb:25 Select Case base, Case 0,5..9 (a module of the screen list): 948 and 953..957 lie above every procedure id (dispatch key 0..938 + CH(15)), so it answers 'not mine' for every real id; SigmaFrm.Designer.vb:339,349 MainSplitter.SplitterDistance and TopBorderPanel width in the CHV(133)=1194 splitter (notes pane about 240 px); ChartRenderer.7.vb:261 NumberFormatFrm width, ChartRenderer.8.vb:217 ShapeFrm height
            Case 64 : Return 18 ' machine: Block15.vb:298 LogRankPowerCalculator2.vb:260 (+4)
            Case 65 : Return 20 ' machine: ExactTrendTest.vb:268 ExactTrendTest.vb:475 (+7)
            Case 66 : Return 26 ' machine: AlternateShapeCalculator.vb:285 ChartSerializer.10.vb:126 (+7)
            Case 67 : Return 15 ' machine: ApproximationMath.6.vb:1088 Block15.vb:370 (+12)
            Case 68 : Return 17 ' machine: ButtonSetLoader.12.vb:317 CoxRegSolveFor.vb:300 (+4)
            Case 69 : Return 718 ' decided: MenuBuilder2.vb:520,577 count = upper bound of entries in Case 0 and Case 1, so it must reach every slot there (held max CHV(562)=699, CHV(448)=586, h_cca's CHV(735)=717; CHV(657)=8240 and CHV(332)=8600 excepted, held contradictions) and its own slot (:423,:676); ColorChooserFrm.Designer.vb:2172 PreviewBorderPanel y, below the OuterPanel that ends at 683; MetaDisplay3DFrm.Designer.vb:441,482,901,945,989 width of the borderless Zoom/Timer/Azimuth/Scale/SceneScale panels (their contents end at 330); ColorSwatch51.TabIndex (:1475)
            Case 70 : Return 664 ' decided: ColorChooserFrm.Designer.vb:1592 ColorSwatch64.TabIndex, its only use; any value >= 0; distinct
            Case 71 : Return 330 ' AssetBuilder: .aqzh, the top slot (F19, last write): 331 slots = 182 generated + 149 listed in BuildTileMap
            Case 72 : Return 331 ' decided (moved from 90, which CHV(98) holds: AssetBuilder slot 90): sizes GlobalState.ajtg (the AssetBuilder palette), title slot in layout arrays; 0..330 are taken, so the lowest free value
            Case 75 : Return 1206 ' decided: SigmaFrm.Designer.vb:324,2440 form ClientSize and FormBackPanel width: padding 5+5 around MainSplitter CHV(133), whose splitter sits at CHV(63)=948 and leaves the notes pane about 240 px
            Case 76 : Return 101 ' AssetBuilder shade-4 list: F13 = 98+3; colour (126,101,0) between (128,128,0) and (128,64,0) in the 128 hue wheel
            Case 77 : Return 316 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 2, placed after the fixed colours
            Case 78 : Return 591 ' decided: ColorChooserFrm.Designer.vb:1583 ColorSwatch63.TabIndex (TabStop False) is its only use; any value >= 0 works, a free value of residue 3
            Case 79 : Return 401 ' decided: FormBuilder.vb:400 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 80 : Return 128 ' machine: CoxRegSolveFor.vb:83
            Case 81 : Return 129 ' AssetBuilder shade-4 list: F15 = 126+3
            Case 82 : Return 124 ' machine: SampleSizeMath.vb:210
            Case 83 : Return 202 ' AssetBuilder F23 shade 6 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 84 : Return 201 ' AssetBuilder F23 shade 5 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 85 : Return 150 ' machine: PowerCalculations14.vb:707 PowerCalculator28.vb:81
            Case 86 : Return 23 ' machine: ButtonSetLoader.vb:350 CommandBuilder.vb:99 (+2)
            Case 87 : Return 24 ' machine: CrmPowerSolver.vb:299 ExtraPowerCalc.vb:459 (+10)
            Case 88 : Return 25 ' machine: ButtonSetLoader.10.vb:117 ButtonSetLoader.10.vb:138 (+6)
            Case 89 : Return 70 ' array fill: ColorChooserFrm.3.vb:125 ColorChooserFrm.3.vb:247
            Case 90 : Return 62 ' array fill: ColorChooserFrm.3.vb:113 ColorChooserFrm.3.vb:237
            Case 91 : Return 63 ' array fill: ColorChooserFrm.3.vb:114 ColorChooserFrm.3.vb:238
            Case 92 : Return 64 ' array fill: ColorChooserFrm.3.vb:115 ColorChooserFrm.3.vb:239
            Case 93 : Return 71 ' array fill: ColorChooserFrm.3.vb:126 ColorChooserFrm.3.vb:248
            Case 94 : Return 52 ' machine: PowerSolver7.vb:77
            Case 95 : Return 55 ' array fill: ColorChooserFrm.3.vb:102 ColorChooserFrm.3.vb:228
            Case 96 : Return 72 ' array fill: ColorChooserFrm.3.vb:127 ColorChooserFrm.3.vb:249
            Case 97 : Return 54 ' array fill: ColorChooserFrm.3.vb:101 ColorChooserFrm.3.vb:227
            Case 98 : Return 90 ' AssetBuilder: swap ajtg(11)=ss(v) must take light cyan 84+6 (QB colour 11); F6 red shade 8 and F12 cyan Case list 84..89,3,11,91..97
            Case 101 : Return 59 ' array fill: ColorChooserFrm.3.vb:110 ColorChooserFrm.3.vb:234
            Case 102 : Return 29 ' machine: ButtonSetLoader.10.vb:156 ExactTrendTest.vb:157 (+13)
            Case 103 : Return 58 ' array fill: ColorChooserFrm.3.vb:109 ColorChooserFrm.3.vb:233
            Case 104 : Return 114 ' machine: ButtonSetLoader.5.vb:42 CrMatchPairSolver.vb:301 (+3)
            Case 105 : Return 143 ' machine: AucPowerCalc.vb:85 CoxPowerCalc.vb:47 (+4)
            Case 106 : Return 299 ' decided: AssetBuilder fixed colour, shade-8 quad {106,136,307,295} (F3) = slots 299..302, and Case CHV(106) To CHV(295) (AssetBuilder.vb:406) makes it the lowest of the quad; was 300, above FormLayoutBuilder3.vb:434,796 lastIndex = CHV(136) (slot :655,:921); reordered with CHV(136), CHV(307), CHV(295)
            Case 107 : Return 30 ' machine: ApproximationMath.6.vb:600 ApproximationMath.6.vb:665 (+7)
            Case 108 : Return 45 ' array fill: ColorChooserFrm.3.vb:88 ColorChooserFrm.3.vb:216
            Case 109 : Return 46 ' machine: PowerCalculations8.vb:492
            Case 110 : Return 41 ' array fill: ColorChooserFrm.3.vb:84 ColorChooserFrm.3.vb:212
            Case 111 : Return 43 ' array fill: ColorChooserFrm.3.vb:86 ColorChooserFrm.3.vb:214
            Case 112 : Return 32 ' array fill: ColorChooserFrm.3.vb:67 ColorChooserFrm.3.vb:199 (+1)
            Case 113 : Return 34 ' array fill: ColorChooserFrm.3.vb:73 ColorChooserFrm.3.vb:203 (+1)
            Case 114 : Return 48 ' array fill: ColorChooserFrm.3.vb:91 ColorChooserFrm.3.vb:219
            Case 115 : Return 155 ' AssetBuilder shade-2 list: F17 = ramp 154 +1
            Case 116 : Return 160 ' machine: Block15.vb:164 Block15.vb:298 (+10)
            Case 117 : Return 162 ' machine: Block15.vb:837
            Case 118 : Return 44 ' array fill: ColorChooserFrm.3.vb:87 ColorChooserFrm.3.vb:215
            Case 119 : Return 49 ' array fill: ColorChooserFrm.3.vb:96 ColorChooserFrm.3.vb:222
            Case 120 : Return 22 ' machine: ButtonSetLoader.vb:350 CoxPowerCalc.vb:47 (+7)
            Case 121 : Return 19 ' machine: AlternateShapeCalculator.vb:285 Block15.vb:298 (+3)
            Case 122 : Return 8120 ' decided: LayoutBuilder3.vb:18 Select Case base, Case 0..7; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 123 : Return 573 ' decided: ColorChooserFrm.Designer.vb:1493 ColorSwatch53.TabIndex; MenuBuilder2.vb:537,646 entries slot (FormatDefault) of Cases 0/1 whose bound is count = CHV(69): kept below the held slots of that block (CHV(1539)=673, CHV(562)=699), so any count covering those covers it
            Case 124 : Return 610 ' decided: MenuBuilder2.vb:466,674 entries slot in Case 0 and Case 1, <= count CHV(69)=718; ColorChooserFrm.Designer.vb:1484 ColorSwatch522.TabIndex
            Case 125 : Return 1080 ' decided (exact, not residue 4): ChartRenderer.10.vb:267 TurnAngle = CHV(125) - RotAngle goes to PlotDrawingHelpers.ApplyTextRotation, so CHV(125) must be a whole number of turns or unrotated labels are drawn tilted; 360 (CHV(575)) and 720 (CHV(3316)) are held, 1080 is the next; MetaDisplay3DFrm.Designer.vb:622,634,635,691,727,728,761,807,808 scroll Maximum and spin range -1080..1080 (a whole number of turns, so WrapIntoRange keeps angles right); screen x offsets/page width (SetOffset, SetOffsets, SetPosition, SetPageSize, LayoutColumns) and stored builder values take any positive value
            Case 126 : Return 369 ' decided: OptionsFrm.2.designer.vb:419 HeadingPanel31.Location y, Dock Top, 4th panel of GeneralTab (10+126+86+135 = 357, which CHV(812) needs for a visible x; docking sets this y anyway); MenuBuilder2.vb:511,701 entries slot (below the block's held 673/699); ColorChooserFrm.Designer.vb:1538 TabIndex
            Case 127 : Return 646 ' decided: AxisExtendFrm.Designer.vb:649 arrow head y, below the row CHV(1533)
            Case 128 : Return 678 ' decided: AxisExtendFrm.Designer.vb:775 arrow head x right of CHV(1539)
            Case 133 : Return 1194 ' decided: SigmaFrm.Designer.vb:338,2371,2415 width of MainSplitter (Fill), ContentPanel (Bottom) and Panel11 (Top) inside FormBackPanel CHV(75) with padding 5+5 less the 2-px border
            Case 135 : Return 119 ' machine: clsCrsStudyMethods.vb:96
            Case 136 : Return 300 ' decided: AssetBuilder fixed colour, shade-8 quad (F4) inside Case CHV(106) To CHV(295); MenuTexts.vb:195-244 codes CHV(136)+0..10 (+5 the only empty case) are the ten codes OptionDispatcher.vb:249-253 sends there (136,307,295,287,296,298,299,180,274,42 = +0..4,+6..10) and LookupMessage base (ButtonSetLoader.7.vb:94: 136,307,295 = +0,1,2); bound of FormLayoutBuilder3.vb:434,796 above slot CHV(106); was 299
            Case 137 : Return 120 ' machine: SampleSizeMath.vb:436
            Case 138 : Return 121 ' machine: CrMatchPairSolver.vb:287
            Case 139 : Return 355 ' decided: MetaDisplay3DFrm.Designer.vb:667,737,784 x of the three 91-wide step scroll bars in the angle rows, 25 px right of the spin boxes (CHV(1290)=280..330) and clear of the enable boxes at CHV(1533)=641; ControlLayoutBuilder2.vb:402,663 ReportForm slot <= formcount CHV(3176)=900; ControlLayoutBuilder2.vb:383 BuildRangeButton value2, stored; LayoutBuilder4.vb:903,916,933 section-3 Case labels give way: the routing tables send only 102 and 8952/8953 (CHV(2536)+12,13, no procedure pinned) to section 3, and 8952 fits neither the slot bound nor a layout x, so those arms stay unreachable as with CHV(1548)=650; distinct
            Case 140 : Return 706 ' decided: BorderBoxFrm.Designer.vb:203,217 ScrollHostPanel/ScrollContentPanel width; must be above the section width CHV(814) plus x=10
            Case 141 : Return 80 ' array fill: ColorChooserFrm.3.vb:139 ColorChooserFrm.3.vb:259
            Case 143 : Return 587 ' decided: PanelBuilder.vb:39,211 itemCount (ReDim upper bound) of panels CHV(51)/CHV(60), above their slots (the highest CHV(448)=586) and a slot itself (:138,275); OptionsFrm.2.designer.vb:1216-1333 Left of Button06/142/15/172/232, cells of the TableLayoutPanel LayoutPanel052, which places them itself
            Case 144 : Return 393 ' decided: OptionsFrm.2.designer.vb:957 ColorHeadingPanel.Location y, Dock Top, 5th panel of AppearanceTab (about 427 by the stacked heights; docking sets it; 393 is the nearest free value of residue 3); SigmaFrm.Designer.vb:799 SecondRadioButton width (AutoSize, beside FirstRadioButton 332); ColorChooserFrm.Designer.vb:1870,2071 TabIndex; FormLayoutBuilder5.vb:404,658 BuildButtonBasic value1 (stored)
            Case 145 : Return 399 ' decided: FillColorFrm.2.vb:1113 SelectionPanel / FillColorFrm2.vb:1279 BorderPanel width = the Fill-docked InnerPanel/ContentPanel width CHV(3201)=396 + Padding(1) both sides = 398, nearest residue 3; slot of MenuBuilder2.vb:921, OptionsPageBuilder.vb:1160, PanelBuilder2.vb (8 screens) under bound CHV(667) and RibbonBuilder.vb t() under r = CHV(735)=717; ToolbarBuilder.vb:192 label size; ColorChooserFrm.Designer.vb:1745 TabIndex
            Case 146 : Return 65 ' array fill: ColorChooserFrm.3.vb:120 ColorChooserFrm.3.vb:242
            Case 147 : Return 40 ' array fill: ColorChooserFrm.3.vb:79 ColorChooserFrm.3.vb:209
            Case 148 : Return 220 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 10 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 149 : Return 100 ' machine: ExtraPowerCalc.vb:393
            Case 152 : Return 323 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 9, placed after the fixed colours
            Case 154 : Return 354 ' decided: SigmaFrm.Designer.vb:2416 Panel11.TabIndex after its siblings MainSplitter 0 and ContentPanel 1; any value >= 0 works, so the lowest free one of the band
            Case 155 : Return 402 ' decided: FormBuilder.vb:862 BuildLabelSpin value1, stored in the item's DataArray (+1); distinct
            Case 156 : Return 256 ' decided: AssetBuilder F3 grey, shade 1, placed in write order after white 255
            Case 157 : Return 8420 ' decided: ReportLayoutBuilder.vb:23 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 158 : Return 200 ' AssetBuilder F23 shade 4 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 159 : Return 272 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 160 : Return 270 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 161 : Return 403 ' decided: FormBuilder.vb:862 BuildLabelSpin value2, stored in the item's DataArray; distinct
            Case 164 : Return 88 ' array fill: ColorChooserFrm.3.vb:151 ColorChooserFrm.3.vb:269
            Case 165 : Return 770 ' decided: FormDefinitions.vb:24 Select Case base (Case 0..9): answers 770..779, which have handlers and no other screen; ControlLayoutBuilder2.vb:127,378,638 slot under its bound 900; value1 of label builders elsewhere (stored only)
            Case 166 : Return 89 ' array fill: ColorChooserFrm.3.vb:19(bound) ColorChooserFrm.3.vb:155(bound)
            Case 169 : Return 245 ' machine: clsCrsStudyMethods.vb:96
            Case 170 : Return 57 ' array fill: ColorChooserFrm.3.vb:108 ColorChooserFrm.3.vb:232
            Case 173 : Return 115 ' machine: CrMatchPairSolver.vb:448
            Case 174 : Return 404 ' decided: FormBuilder.vb:84 BuildRangeButton value1, stored in the item's DataArray (+6); distinct
            Case 175 : Return 405 ' decided: FormBuilder.vb:526 BuildRangeButton value2, stored in the item's DataArray (+2); distinct
            Case 176 : Return 406 ' decided: FormBuilder.vb:453 BuildRangeButton value2, stored in the item's DataArray (+3); distinct
            Case 177 : Return 222 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 12 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255; colour (255,191,222)
            Case 178 : Return 407 ' decided: FormBuilder.vb:760 BuildRangeButton value1, stored in the item's DataArray (+5); distinct
            Case 180 : Return 308 ' decided: AssetBuilder fixed colour, shade-10 quad {299,180,274,42} (F4) = slots 307..310 inside Case CHV(299) To CHV(42); ScreenLayout.vb:329 nds and top slot above slot CHV(299) (id 9), below CHV(274) (FormBuilder.vb:517,543); ChiSquareFrm.Designer.vb:263 SpreadTopBorderPanel height: 5 + 308 = CHV(518) spacer y and 308 - 2 padding = CHV(298) fill height; MenuTexts code +8; was 307 (swapped with CHV(299))
            Case 181 : Return 408 ' decided: FormBuilder.vb:763 BuildRangeButton value1, stored in the item's DataArray (+2); distinct
            Case 187 : Return 409 ' decided: FormBuilder.vb:152 BuildFullButtonHeight value1, stored in the item's DataArray (+8); distinct
            Case 190 : Return 137 ' machine: CoxRegSolveFor.vb:300 Spread.BuildLogRankCase.vb:295
            Case 191 : Return 180 ' machine: ApproximationMath.6.vb:392 BoundCalculator2.vb:28 (+19)
            Case 192 : Return 410 ' decided: FormBuilder.vb:803 BuildRangeButton value1, stored in the item's DataArray (+5); distinct
            Case 194 : Return 241 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:316); must lie within 0..colcount = CHV(253) and be distinct
            Case 198 : Return 74 ' array fill: ColorChooserFrm.3.vb:133 ColorChooserFrm.3.vb:253
            Case 199 : Return 75 ' array fill: ColorChooserFrm.3.vb:134 ColorChooserFrm.3.vb:254
            Case 203 : Return 85 ' array fill: ColorChooserFrm.3.vb:148 ColorChooserFrm.3.vb:266
            Case 204 : Return 86 ' array fill: ColorChooserFrm.3.vb:149 ColorChooserFrm.3.vb:267
            Case 206 : Return 60 ' array fill: ColorChooserFrm.3.vb:111 ColorChooserFrm.3.vb:235
            Case 207 : Return 411 ' decided: FormBuilder.vb:114 BuildLabelTextBasic value2, stored in the item's DataArray (+5); distinct
            Case 208 : Return 179 ' machine: AlternateShapeCalculator.vb:59 ArmParameterReader.vb:27 (+12)
            Case 209 : Return 94 ' AssetBuilder shade-11 list: F12 = 84+10; colour (0,94,190) F2 azure
            Case 210 : Return 412 ' decided: FormBuilder.vb:145 MakeTitle value2, stored in the item's DataArray (+67); distinct
            Case 211 : Return 413 ' decided: FormBuilder.vb:145 MakeTitle value3, stored in the item's DataArray (+35); distinct
            Case 212 : Return 95 ' AssetBuilder shade-12 list: F12 = 84+11; colour (0,95,126) F1 and (95,0,192) F2
            Case 213 : Return 42 ' array fill: ColorChooserFrm.3.vb:85 ColorChooserFrm.3.vb:213
            Case 214 : Return 68 ' array fill: ColorChooserFrm.3.vb:123 ColorChooserFrm.3.vb:245
            Case 215 : Return 142 ' machine: CoxRegIRR.vb:211 DetailSolver.vb:133 (+3)
            Case 218 : Return 170 ' machine: ApproximationMath.6.vb:27 ApproximationMath.6.vb:363 (+17)
            Case 219 : Return 414 ' decided: FormBuilder.vb:161 MakeFooter value3, stored in the item's DataArray (+31); distinct
            Case 220 : Return 93 ' AssetBuilder shade-10 list: F12 = 84+9
            Case 221 : Return 76 ' array fill: ColorChooserFrm.3.vb:135 ColorChooserFrm.3.vb:255
            Case 224 : Return 397 ' certain: MT19937 M, partner offset mt(i+M) in the first regeneration pass (PseudoRandom.vb:69); CHV(887)=227=N-M already held
            Case 225 : Return 714 ' decided: BorderBoxFrm.Designer.vb:470 RightPanel width
            Case 233 : Return 164 ' machine: PowerStepsA.vb:231 PowerStepsA.vb:316 (+3)
            Case 236 : Return 163 ' machine: CellMetricCalculator.vb:19 CellMetricCalculator.vb:157 (+4)
            Case 238 : Return 165 ' machine: Block15.vb:38 Block15.vb:669 (+6)
            Case 242 : Return 364 ' decided: FormBuilder.vb:889 SetPageLayout page id (CHV(575) branch); page ids are only stored (PanelState.NewPageCore)
            Case 245 : Return 185 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 4 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 248 : Return 66 ' array fill: ColorChooserFrm.3.vb:121 ColorChooserFrm.3.vb:243
            Case 249 : Return 77 ' array fill: ColorChooserFrm.3.vb:136 ColorChooserFrm.3.vb:256
            Case 251 : Return 67 ' array fill: ColorChooserFrm.3.vb:122 ColorChooserFrm.3.vb:244
            Case 252 : Return 83 ' array fill: ColorChooserFrm.3.vb:146 ColorChooserFrm.3.vb:264
            Case 253 : Return 677 ' decided: FormBuilder CHV(527) branch colcount (FormBuilder.vb:212) and its top slot (FormatDefault, :287), as colcount is the top slot in the other branches; >= every slot of the branch, the highest CHV(739)=671; other uses BuildRangeButton value1 (stored default); was 351, raised with CHV(739)
            Case 258 : Return 56 ' array fill: ColorChooserFrm.3.vb:103 ColorChooserFrm.3.vb:229
            Case 261 : Return 166 ' machine: CurveSolver.vb:322 PanelSolver3.vb:603 (+5)
            Case 262 : Return 167 ' machine: Block15.vb:459 Block15.vb:768 (+6)
            Case 264 : Return 325 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 11, placed after the fixed colours
            Case 265 : Return 230 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 268 : Return 296 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 271 : Return 175 ' machine: AlternateShapeCalculator.vb:285 AlternateShapeCalculator.vb:314 (+23)
            Case 272 : Return 291 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 273 : Return 294 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 274 : Return 309 ' AssetBuilder fixed colour slot (write order after white 255), reordered: colcount and top slot of FormBuilder's CHV(953) branch (FormBuilder.vb:517) must exceed its slots CHV(180) and CHV(299)=308 (:541,:543), and it is a slot (:1012) of the CHV(575) branch whose colcount is CHV(42) (:887), so CHV(299) < CHV(274) < CHV(42); also ScreenLayout.vb:183 slot CHV(299) under bound CHV(274)
            Case 278 : Return 289 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 279 : Return 69 ' array fill: ColorChooserFrm.3.vb:124 ColorChooserFrm.3.vb:246
            Case 282 : Return 293 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 287 : Return 303 ' decided: AssetBuilder fixed colour, shade-12 quad {287,296,297,298} (F2) = slots 303..306, and Case CHV(287) To CHV(298) (AssetBuilder.vb:422) makes it the lowest of the quad; MenuTexts code CHV(136)+3 (OptionDispatcher.vb:250); FormBuilder.vb:441 colcount above that branch's slots; was 304
            Case 290 : Return 286 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 291 : Return 288 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 292 : Return 287 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 293 : Return 290 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 294 : Return 298 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 295 : Return 302 ' decided: AssetBuilder fixed colour, shade-8 quad (F2), the highest of Case CHV(106) To CHV(295); PanelBuilder2.vb:1366 _length and top slot above slot CHV(307) (id 120); MenuTexts code and LookupMessage CHV(136)+2; was 301 (reordered with CHV(106), CHV(136), CHV(307))
            Case 296 : Return 304 ' decided: AssetBuilder fixed colour, shade-12 quad (F4) inside Case CHV(287) To CHV(298); PanelBuilder2.vb:1441,1694,1773 slot under _length = CHV(298) (ids 123, 665); MenuTexts code CHV(136)+4; was 306 (reordered with CHV(287), CHV(297), CHV(298))
            Case 297 : Return 305 ' decided: AssetBuilder fixed colour, shade-12 quad (F1) inside Case CHV(287) To CHV(298); FormNavigator.vb:54 SurviveFrm procedure id (with SurviveFrm.2.vb:27,59,69): 305 has no RunProcedure case (PanelFrm.4.vb key 300) like the other special windows, and is the one empty MenuTexts case CHV(136)+5 that OptionDispatcher.vb:249 leaves out; was 303
            Case 298 : Return 306 ' decided: AssetBuilder fixed colour, shade-12 quad (F3), the highest of Case CHV(287) To CHV(298); PanelBuilder2.vb:1437,1690,1769 _length and top slot above slot CHV(296) (ids 123, 665); ChiSquareFrm.Designer.vb:274 fill height = CHV(180) - 2 and = CHV(290) + 20 padding; MenuTexts code +6; was 305
            Case 299 : Return 307 ' decided: AssetBuilder fixed colour, shade-10 quad (F2), the lowest of Case CHV(299) To CHV(42); slot under ScreenLayout.vb:329 nds = CHV(180) (id 9) and CHV(274) (FormBuilder.vb:517, ScreenLayout.vb:183); colcount/bound of FormBuilder.vb:61 (id 157), PanelBuilder2, ToolbarBuilder.2, ToolbarLayoutBuilder; MenuTexts code +7; was 308 (swapped with CHV(180))
            Case 300 : Return 297 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 301 : Return 312 ' decided: AssetBuilder fixed colour, shade-6 quad (F4) inside Case CHV(43) To CHV(750); slot under MenuScreens.vb:1277 and ToolbarBuilder.2.vb:358,1216 bound CHV(518) (ids 351, 204) and under CHV(750) (FormBuilder.vb:606,625,775); bound of DialogLayoutModule, OptionsPageBuilder, ScreenLayoutBuilder, UnitLabels, PanelBuilder2.vb:1614; was 313
            Case 303 : Return 125 ' AssetBuilder shade-14 list: F14 blue = 112+13, end of F14 range
            Case 304 : Return 295 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 305 : Return 415 ' decided: FormBuilder.vb:115 BuildLabelTextBasic value2, stored in the item's DataArray; distinct
            Case 306 : Return 240 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 1 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 307 : Return 301 ' decided: AssetBuilder fixed colour, shade-8 quad (F1) inside Case CHV(106) To CHV(295); slot under PanelBuilder2.vb:1366 _length = CHV(295) (id 120); MenuTexts code and LookupMessage CHV(136)+1 (ButtonSetLoader.6.vb:283); GSPlotFrm.5.vb:285 base, PASSFrm label x; was 302
            Case 309 : Return 140 ' machine: PowerAnalysisHelpers.vb:804 PowerCalculations14.vb:201 (+4)
            Case 316 : Return 221 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 11 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 328 : Return 122 ' machine: MenuBuilder.vb:14
            Case 329 : Return 123 ' machine: SampleSizeMath.vb:712 clsCrsStudyMethods.vb:726
            Case 330 : Return 416 ' decided: FormBuilder.vb:257 BuildRangeButton value1, stored in the item's DataArray (+5); distinct
            Case 332 : Return 680 ' decided: ScreenLayout.vb:538 nds bound above that block's slots CHV(773)=669 and CHV(448)=586, and a slot under the bounds CHV(664)=693 (MenuScreens), CHV(69)=718 and 900 (ControlLayoutBuilder2); so a real procedure id: ToolbarBuilder.vb:1054 Case label and OptionDispatcher.vb:161 procedure code, 680 has a handler and no other screen; BuildRangeButton value1 elsewhere
            Case 335 : Return 126 ' machine: clsCrsStudyMethods.vb:371
            Case 336 : Return 127 ' AssetBuilder shade-2 list: F15 = ramp 126 +1; colours (63,0,127),(0,63,127) in the 128 family
            Case 338 : Return 110 ' machine: ExtraPowerCalc.vb:149 ExtraPowerCalc.vb:517
            Case 339 : Return 130 ' machine: AucPowerCalc.vb:272 Spread.BuildLogRankCase.vb:232
            Case 340 : Return 92 ' AssetBuilder shade-9 list: F12 = 84+8
            Case 350 : Return 265 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 353 : Return 250 ' machine: clsCrsStudyMethods.vb:242 clsCrsStudyMethods.vb:371
            Case 356 : Return 73 ' array fill: ColorChooserFrm.3.vb:132 ColorChooserFrm.3.vb:252
            Case 360 : Return 225 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 15 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255; colour grey 225 (F3 shade 1), (255,225,192)
            Case 364 : Return 238 ' decided: AssetBuilder F18 grey shade 14 (own slot, no range fixes it); the free slot between the extras and 239
            Case 386 : Return 224 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 14 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255; colour (224,192,255)
            Case 392 : Return 8740 ' decided: ToolbarBuilder.2.vb:1214 Case label base, +0,1,3,4,7,8; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 395 : Return 292 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 398 : Return 320 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 6, placed after the fixed colours
            Case 412 : Return 417 ' decided: FormBuilder.vb:990 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 416 : Return 218 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 8 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255; colour (192,255,218)
            Case 420 : Return 105 ' machine: ExtraPowerCalc.vb:291
            Case 448 : Return 586 ' decided: lastIndex/upperBound/itemCount/pb/GRP_Cnt/fieldCount/upperIndex/lastCell/num_row/pointer_col/nds/dlg_i of the screen Subs in ControlFactory, ControlLayoutBuilder, DialogLayoutModule, FormDefinitions, FormLayoutBuilder(2), FormLayoutModule, FormLayouts, LayoutBuilder3, OptionMenuBuilder, ReportLayoutBuilder2, ScreenLayout, ToolbarBuilder, which also fill slot CHV(448): above their other slots (CHV(471)=421, CHV(547)=574, CHV(738)=568; CHV(657)=8240 and CHV(562)=699 at FormLayoutBuilder2.vb:1021/ReportLayoutBuilder2.vb:553 excepted, see report); as a slot elsewhere it stays <= CHV(69)=718 and h_cca's CHV(773)/CHV(664)/CHV(735); ColorChooserFrm ColorTabs and SigmaFrm Panel13/SecondPanel heights are Dock Fill; ColorSwatch41.TabIndex
            Case 451 : Return 576 ' decided: StatisticsHelpers.vb:490 the N anchor row between Case CHV(158)=200 and Case CHV(541)=1000, its neighbours' ranges CHV(84)=201 To CHV(1338) and CHV(997) To CHV(3280) end and start next to it; ButtonSetLoader.4.vb:61,1314 a middle-table id above CHV(3274)=563; also iteration caps, Mod steps, setting-buffer lengths, tooltip delays (FillColorFrm) and heights (TickmarksFrm2, OptionsFrm SecurityHeadingPanel); base of SheetRowBuilder.vb:16 too
            Case 454 : Return 450 ' decided: FormBuilder.vb:1142 LayoutColumns left edge of the second button column (sibling CHV(264) = 325); also FormLayoutBuilder2 fieldCount
            Case 458 : Return 27 ' machine: ChartSerializer.4.vb:278 ChartSerializer.4.vb:291 (+9)
            Case 463 : Return 418 ' decided: FormBuilder.vb:968 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 465 : Return 419 ' decided: FormBuilder.vb:976 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 467 : Return 420 ' decided: FormBuilder.vb:972 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 471 : Return 421 ' decided: FormBuilder.vb:460 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 472 : Return 145 ' machine: DetailSolver.vb:305 PowerCalculator19.vb:211
            Case 474 : Return 381 ' decided: MakeFooter slot of about 100 screens: <= CHV(454)=450 (FormLayoutBuilder2, LayoutModule, RibbonLayout2, RibbonBuilder, ScreenLayoutBuilder, ReportLayoutBuilder2, ToolbarLayoutBuilder2), <= CHV(806)=437 (MenuScreens), <= CHV(3176)=900, <= CHV(773)=669, CHV(664)=693, CHV(735)=717; bounds CHV(739)=345 / CHV(299)=308 cannot be met (every value <= 351 is held); BuildRangeButton/BuildButtonWithHeight value1 (stored); ColorChooserFrm.Designer.vb:1412 TabIndex
            Case 476 : Return 260 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 499 : Return 106 ' machine: ExtraPowerCalc.vb:124 ExtraPowerCalc.vb:459
            Case 503 : Return 246 ' machine: CrMatchPairSolver.vb:301 clsCrsStudyMethods.vb:564 (+1)
            Case 505 : Return 141 ' machine: AucPowerCalc.vb:234 DetailSolver.vb:347 (+3)
            Case 507 : Return 235 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order; colour 235 gives the shade-15 pastels (255,255,235),(235,255,235)
            Case 518 : Return 313 ' decided: AssetBuilder fixed colour, shade-6 quad (F1) inside Case CHV(43) To CHV(750); upperBound/number of MenuScreens.vb:1277 and ToolbarBuilder.2.vb:358,1216 (ids 351, 204) above their slots CHV(43), CHV(301); ChiSquareFrm.Designer.vb:462 spacer y = 5 + CHV(180) and + 5 = CHV(745) section y; was 311
            Case 519 : Return 329 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 15, placed after the fixed colours
            Case 520 : Return 358 ' decided: range-button slot in about 120 screen Subs; stays under their bounds CHV(454)=450 (RibbonLayout2, ToolbarLayoutBuilder2, FormLayoutBuilder2, LayoutModule, RibbonBuilder, ScreenLayoutBuilder, ReportLayoutBuilder2), CHV(806)=437 (MenuScreens), CHV(448)=586, CHV(69)=718 (MenuBuilder2.vb:329) and the unsettled CHV(773/664/735/143/667/1630/1793); one of the few free residue-4 values below 450 (the bounds CHV(739)=345, CHV(301)=313, CHV(98)=90 are already exceeded by held slots); ColorSwatch62.TabIndex
            Case 521 : Return 322 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 8, placed after the fixed colours
            Case 522 : Return 328 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 14, placed after the fixed colours
            Case 523 : Return 139 ' machine: AucPowerCalc.vb:11
            Case 524 : Return 97 ' AssetBuilder shade-14 list: F12 = 84+13, end of F12 range
            Case 525 : Return 149 ' machine: PowerAnalysisHelpers.vb:222 PowerCalculations14.vb:91 (+3)
            Case 526 : Return 168 ' machine: PanelSolver3.vb:307 PowerProp2CalcB.vb:83
            Case 527 : Return 169 ' machine: PanelSolver3.vb:79 PlugIns_Air.vb:74 (+5)
            Case 528 : Return 382 ' decided: title/footer/FormatRaw slot in the screen Subs, under their bounds CHV(454)=450 (FormLayoutBuilder2), CHV(806)=437 (MenuScreens), CHV(3176)=900 (ControlLayoutBuilder2), CHV(69)=718 (MenuBuilder2.vb:473) and the unsettled CHV(773/664/667/1630/1793/1694/1814/2079); one of the few free residue-4 values below 450; ColorSwatch40.TabIndex
            Case 529 : Return 697 ' decided: AxisExtendFrm.Designer.vb:1063,1103 DiagramLine44/49.X2; BorderBoxFrm.Designer.vb:684 ExtraOptionsPanel width
            Case 530 : Return 567 ' decided: FormLayoutBuilder.vb:998 buttonWidth (typed button from buttonLeft CHV(141)=80, stored) and MenuBuilder2.vb:891 LayoutColumns column left; ReportForm slot ControlLayoutBuilder2.vb:194,451,707 (<= formcount CHV(3176)=900), entries slot MenuBuilder2.vb:386,654 (below the block's held 673/699), rows slot OptionsPageBuilder.vb:1338 (CHV(667)); PanelBuilder.vb:100,236,249 BuildFullButtonSize value (stored); ColorChooserFrm.Designer.vb:1448 TabIndex; FormLayoutBuilder2.vb:863 bound CHV(739)=345 cannot be met (all <= 351 held)
            Case 538 : Return 321 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:420); must lie within 0..colcount = CHV(253) and be distinct
            Case 539 : Return 332 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:356); must lie within 0..colcount = CHV(253) and be distinct
            Case 540 : Return 333 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:421); must lie within 0..colcount = CHV(253) and be distinct
            Case 541 : Return 1000 ' decided: iteration cap in ApproximationMath, preset Table7/Table15 size in ResourceBootstrap
            Case 543 : Return 1164 ' decided: SigmaFrm.Designer.vb:2428 Button2 (26x26, anchored Top|Right) x in Panel11 of width CHV(133)=1194: CHV(133)-30 leaves a 4 px right margin; MetaDisplay3DFrm.Designer.vb:218,254 LeftScrollPanel/RightScrollPanel width, docked Fill there so the dock sets it
            Case 546 : Return 817 ' decided: MetaDisplay3DFrm.Designer.vb:176,194,206,242,1128 content width W of ContentPanel/MainSplitContainer (dock fill), the two undocked blue border panels and the bottom-docked ButtonBarPanel = client width CHV(807)=827 less FormBackPanel padding 5+5; the chain CHV(801)=803 = W-14 (HeaderPanel) and tab page CHV(553)=773 agree
            Case 547 : Return 574 ' decided: SigmaFrm.Designer.vb:1656,1736,1886,1975 height of Panel1/3/6/8 (Dock Fill, set by docking); footer/button slot in ControlFactory, FormLayoutBuilder2.vb:1017 and ReportLayoutBuilder2.vb:549 (bound CHV(448)=586), ControlLayoutBuilder2 (CHV(3176)=900), MenuBuilder2.vb:362 (CHV(69)=718), OptionsPageBuilder.vb:1353 (CHV(667)), so below 586; ColorSwatch33.TabIndex
            Case 549 : Return 812 ' decided: client height of FillColorFrm/FillColorFrm2 (FillColorFrm.2.vb:1294,1324 BackgroundPanel.Size/ClientSize; FillColorFrm2.vb:1484,1520 FormBackPanel.Size/ClientSize): blue-bordered content CHV(1001)=758 from y 5 plus the 45-high bottom-docked button strip (5+758+4 gap+45 = 812), a tall format dialog like LineFormatFrm/ShapeFrm (900)
            Case 552 : Return 8320 ' decided: ToolbarLayoutBuilder2.vb:49 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 553 : Return 773 ' decided: OptionsFrm.2.designer.vb:232,240,1417 TopPanel/BottomPanel/NotesPanel height (Dock Fill; run time BlueBorderPanel CHV(555)=779 - 2 and 827-45-5-2 = 775); MetaDisplay3DFrm.Designer.vb:298,513,820,1032 tab page width (the TabControl sets it; form width CHV(807)=827 less padding, borders and tab insets is about 775)
            Case 555 : Return 779 ' decided: OptionsFrm.2.designer.vb:224 BlueBorderPanel height (not docked, so real): form height CHV(807)=827 - top padding 5 - footer 45 + 2 (the border overlaps the bare top strip of the footer by 2 px; 773 would leave a 4 px gap); :1402,1409 ButtonPanel/FooterBorderPanel height (Dock Right, docking makes it 777)
            Case 558 : Return 334 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:257); must lie within 0..colcount = CHV(253) and be distinct
            Case 559 : Return 683 ' decided: AxisExtendFrm.Designer.vb:900.. frame line x/y (DiagramLine72.Y1, 63.X1, 23, 28, 13..15, 03, 02)
            Case 560 : Return 691 ' decided: AxisExtendFrm.Designer.vb:982 DiagramLine53.X1
            Case 561 : Return 592 ' decided: OptionsFrm.2.designer.vb:1099 CheckBox28 width (AutoSize, its text sets the width); BuildButtonBasic value1 (stored) in ControlFactory, ControlLayoutBuilder, FormDefinitions, FormLayoutModule, FormLayouts, OptionMenuBuilder; ColorSwatch722.TabIndex
            Case 562 : Return 699 ' decided: AxisExtendFrm.Designer.vb:1137,1200 DiagramLine38.Y2/36.Y1; BorderBoxFrm2.Designer.vb:698 ButtonStripPanel width; a ControlLayoutBuilder2 slot, kept <= CHV(3176)
            Case 563 : Return 335 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:264); must lie within 0..colcount = CHV(253) and be distinct
            Case 565 : Return 785 ' decided: OptionsFrm.2.designer.vb:1434 FooterPanel.Top (Dock Bottom, docking puts it at 827-45 = 782); nearest free value of the residue
            Case 566 : Return 781 ' decided: MetaDisplay3DFrm.Designer.vb:289 MainTabControl width (undocked at x 10 in ChartHostPanel, width CHV(801)=803 with padding 10+10 = 783), rounded down to the residue; its pages are then 781-8 = 773 = CHV(553)
            Case 568 : Return 7150 ' decided: Tag of the second companion button of a panel row (PanelFrm.3.vb:265, 450); read nowhere, distinct
            Case 570 : Return 7151 ' decided: Tag of a row's marker picture / fallback tag of a row's control (PanelFrm.3.vb:398, 614); read nowhere, distinct
            Case 571 : Return 336 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:412); must lie within 0..colcount = CHV(253) and be distinct
            Case 572 : Return 337 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:305); must lie within 0..colcount = CHV(253) and be distinct
            Case 573 : Return 387 ' decided: LayoutColumns column left (ButtonSetLoader.11.vb:60..497, PanelBuilder.vb:686,1061), within the held column lefts 299..450; rows slot OptionsPageBuilder.vb:1324 (CHV(667)); PanelBuilder2.vb:1265 FormatCellWithValue value2 and RibbonBuilder.vb:380,382 BuildFrameText value1 (stored); ColorChooserFrm.Designer.vb:1610 TabIndex
            Case 575 : Return 360 ' decided: FormBuilder BuildFormFields Case CHV(575) To CHV(575)+2 (FormBuilder.vb:883), variants code-360 = 0..2; 360..362 clear of the other labels
            Case 576 : Return 359 ' decided: OptionsFrm.2.designer.vb:373 Label60.Left (anchored Top|Right, width CHV(212)=95, 359..454) in the label column of the General-tab headings (Label352 337..440, Label302 347..418, Label372 357..444), right of CheckBox62 (11..228), left of SplitButton61 at CHV(3278)=653; :1008 CheckBox63 width (AutoSize, set from its text at run time)
            Case 577 : Return 338 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:258); must lie within 0..colcount = CHV(253) and be distinct
            Case 578 : Return 383 ' decided: OptionsFrm.2.designer.vb:1377,1394 Button66/Button68 width (height CHV(118)=44, at x 10 in the 713-wide heading panels); LayoutFactory.vb:555,678,794 and UnitLabels.vb:618 BuildButtonBasic value1, stored in the item's DataArray; distinct
            Case 579 : Return 339 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:411); must lie within 0..colcount = CHV(253) and be distinct
            Case 580 : Return 607 ' decided: AxisExtendFrm.Designer.vb:414 ExtendXRightSpin.Left
            Case 581 : Return 340 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:256); must lie within 0..colcount = CHV(253) and be distinct
            Case 582 : Return 8760 ' decided: DialogLayoutModule.vb:28 Case label base, +0,1,3..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 584 : Return 195 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 14 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 591 : Return 422 ' decided: FormBuilder.vb:908 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 599 : Return 423 ' decided: FormBuilder.vb:910 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 600 : Return 424 ' decided: FormBuilder.vb:967 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 614 : Return 188 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 7 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 615 : Return 189 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 8 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 620 : Return 8140 ' decided: LayoutBuilder6.vb:20 Select Case base, Case 0..5 (group-sequential screens: slots CHV(1637..1760) that the GS handlers read); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 629 : Return 363 ' decided: FormBuilder.vb:785 SetPageLayout page id (CHV(744) branch); page ids are only stored (PanelState.NewPageCore)
            Case 631 : Return 111 ' machine: FormLayoutBuilder.vb:716
            Case 633 : Return 183 ' machine: ApproximationMath.6.vb:62 ApproximationMath.6.vb:869 (+24)
            Case 634 : Return 113 ' machine: ExtraPowerCalc.vb:180
            Case 636 : Return 176 ' machine: ApproximationMath.6.vb:818 ArmParameterReader.vb:235 (+21)
            Case 637 : Return 184 ' machine: ButtonSetLoader.12.vb:263 CommandBuilder.vb:99 (+12)
            Case 641 : Return 425 ' decided: FormBuilder.vb:257 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 644 : Return 84 ' array fill: ColorChooserFrm.3.vb:147 ColorChooserFrm.3.vb:265
            Case 645 : Return 426 ' decided: FormBuilder.vb:274 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 646 : Return 427 ' decided: FormBuilder.vb:274 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 648 : Return 61 ' array fill: ColorChooserFrm.3.vb:112 ColorChooserFrm.3.vb:236
            Case 649 : Return 428 ' decided: FormBuilder.vb:276 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 650 : Return 429 ' decided: FormBuilder.vb:276 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 651 : Return 430 ' decided: FormBuilder.vb:421 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 652 : Return 431 ' decided: FormBuilder.vb:422 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 654 : Return 326 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 12, placed after the fixed colours
            Case 657 : Return 392 ' decided: a slot in screens that answer real ids (bounds 437..900: MenuScreens, ScreenLayout, LayoutBuilder4, PanelBuilder, MenuBuilder2, ControlLayoutBuilder2), so it cannot lie above the procedure ids; as MenuBuilder.vb:58 Select Case base (Case 0..5, 7..9) it answers 392..397, 399..401, which have handlers and no other screen (398, the skipped offset, has no handler); LayoutColumns left 392 px; SampleSizeCalc.vb:45,76 panel row index
            Case 658 : Return 341 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:265); must lie within 0..colcount = CHV(253) and be distinct
            Case 659 : Return 205 ' AssetBuilder F23 shade 9 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 664 : Return 693 ' decided: bound and top slot: MenuScreens.vb:37,276,417,557 upperBound (FormatPlain top slot :134..611), DialogLayoutModule.vb:685,918,1079,1235 itemCount, OptionsPageBuilder.vb:541..997 lastRow: above every slot of those blocks (held max 345; CHV(474)=381, CHV(773)=669); slot under CHV(667) (LayoutModule, OptionsPageBuilder), CHV(69) (MenuBuilder2) and r/bc = CHV(735)=717 (RibbonBuilder, ToolbarLayoutBuilder2); LayoutPanel style code PanelBuilder2.vb:1494,1738,1821; ColorChooserFrm.Designer.vb:1340 TabIndex
            Case 670 : Return 432 ' decided: FormBuilder.vb:258 BuildRangeButton value2, stored in the item's DataArray (+1); distinct
            Case 671 : Return 433 ' decided: FormBuilder.vb:273 BuildRangeButton value2, stored in the item's DataArray (+1); distinct
            Case 672 : Return 434 ' decided: FormBuilder.vb:275 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 674 : Return 102 ' AssetBuilder shade-5 list: F13 = 98+4; colour (0,255,102) F3 spring green
            Case 675 : Return 743 ' decided: OptionsFrm.2.designer.vb:255 OptionsTabs width (Dock Fill in BottomPanel CHV(2020)=761 with padding CHV(4)=10; docking makes it 744); DialogLayoutModule.vb:752,968,1124,1280 BuildToolButtonSimple(Reset) value1, stored; distinct
            Case 678 : Return 181 ' machine: ApproximationMath.6.vb:194 ApproximationMath.6.vb:1088 (+8)
            Case 681 : Return 182 ' machine: ApproximationMath.6.vb:988 ButtonSetLoader.5.vb:497 (+13)
            Case 687 : Return 208 ' AssetBuilder F23 shade 12 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 691 : Return 342 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:276); must lie within 0..colcount = CHV(253) and be distinct
            Case 705 : Return 266 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 708 : Return 211 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 1 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 728 : Return 190 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 9 = 181+shade; 182,183,184 machine-forced at shades 1-3; also a colour component (e.g. (190,0,89) F2)
            Case 729 : Return 191 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 10 = 181+shade; 182,183,184 machine-forced at shades 1-3; also a colour component (e.g. (255,191,222) F4)
            Case 730 : Return 192 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 11 = 181+shade; 182,183,184 machine-forced at shades 1-3; also a colour component (e.g. 192, the 192 family F2)
            Case 731 : Return 193 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 12 = 181+shade; 182,183,184 machine-forced at shades 1-3; also a colour component (e.g. (193,225,255) F4)
            Case 732 : Return 194 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 13 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 733 : Return 579 ' decided: slot of MenuBuilder2.vb:768, OptionsPageBuilder.vb:1167 and PanelBuilder2.vb (8 screens) under bound CHV(667); BuildButtonBasic value1 in ButtonSetLoader.3, FormLayoutBuilder, FormLayouts, LayoutDefinitions, PanelBuilder2, ToolbarLayoutBuilder (stored); ColorChooserFrm.Designer.vb:1718 TabIndex
            Case 734 : Return 343 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:422); must lie within 0..colcount = CHV(253) and be distinct
            Case 735 : Return 717 ' decided: MetaDisplay3DFrm.Designer.vb:447,907,920,951,964,995,1008 scroll bar/spin Maximum: >= their Value CHV(149)=100 and <= ZoomSpin max CHV(541)=1000; bound r/bc of RibbonBuilder.vb:555..1334 and ToolbarLayoutBuilder2.vb:448..1465 above their slots (CHV(471)=421, CHV(664)=693, CHV(773)=669, CHV(145)=399, CHV(474)=381); Select Case base ButtonSetLoader.7.vb:104 / .9.vb:292 above every key those tables get (message ids <= 314, string-table keys <= 570), so it answers no real id; Mod step ProportionPowerCalc.vb:375; leftB/leftC, idA (AddControls first slot, ReDim Preserve), desy (stored); slot under CHV(667); ColorChooserFrm.Designer.vb:1727 TabIndex
            Case 736 : Return 344 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:275); must lie within 0..colcount = CHV(253) and be distinct
            Case 737 : Return 315 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 1, placed after the fixed colours
            Case 738 : Return 568 ' decided: title/footer slot in ControlFactory, ControlLayoutBuilder, FormDefinitions, FormLayoutModule, FormLayouts, LayoutBuilder3, OptionMenuBuilder (bound CHV(448)=586) and OptionsPageBuilder.vb:1326 (CHV(667)), so below 586; FillColorFrm.2.vb:684,792 and FillColorFrm2.vb:770,881 height of the 13-item context menus (AutoSize, recomputed when shown); ColorSwatch112.TabIndex
            Case 739 : Return 671 ' decided: dlg_i/fieldCount/lastIndex/NVr/itemCount and top slot of ToolbarBuilder.vb:497 (id 184), FormLayoutBuilder2.vb:709, FormLayoutBuilder3.vb:977, FormLayoutBuilder5.vb:824,920,1041, ControlLayoutBuilder3.vb:104: above their slots CHV(773)=669, CHV(448)=586; slot <= CHV(332)=680 (ScreenLayout id 10), CHV(664)=693, CHV(806), CHV(69)=718, CHV(3176)=900, CHV(253) (FormBuilder.vb:308); was 345
            Case 740 : Return 213 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 3 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 741 : Return 628 ' decided: MenuBuilder2.vb:513,702 entries slot <= count CHV(69)=718; OptionsPageBuilder.vb:1323 rows slot <= CHV(667) (which its own slot CHV(562)=699 already puts above 628); ColorSwatch282.TabIndex
            Case 742 : Return 585 ' decided: entries slot MenuBuilder2.vb:563,704 (below the block's held 673/699 under count CHV(69)) and rows slot OptionsPageBuilder.vb:1329 (CHV(667)); ColorChooserFrm.Designer.vb:1259 TabIndex
            Case 743 : Return 223 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 13 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 744 : Return 353 ' decided: FormBuilder BuildFormFields Case label (FormBuilder.vb:694); distinct from the labels 174,169,254,255,298 and 360..362
            Case 745 : Return 318 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 4, placed after the fixed colours
            Case 746 : Return 319 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 5, placed after the fixed colours
            Case 747 : Return 636 ' decided: AxisExtendFrm.Designer.vb:641 arrow head y, above the row CHV(1533)
            Case 748 : Return 324 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 10, placed after the fixed colours
            Case 749 : Return 327 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 13, placed after the fixed colours
            Case 750 : Return 314 ' AssetBuilder fixed colour slot (write order after white 255), swapped with CHV(301): colcount and top slot of FormBuilder's CHV(294) branch (FormBuilder.vb:606) must be >= its slots CHV(301), CHV(43)=312, CHV(274); the last write of the fixed block (AssetBuilder.vb:252-253) keeps CHV(43) To CHV(750) ascending
            Case 752 : Return 7152 ' decided: Tag of a row's small side button (PanelFrm.3.vb:415, 534); read nowhere, distinct
            Case 758 : Return 8280 ' decided: RibbonLayout2.vb:24 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 761 : Return 676 ' decided: ColorChooserFrm.Designer.vb:1709 ColorSwatch77.TabIndex, its only use; any value >= 0; distinct
            Case 763 : Return 686 ' decided: AxisExtendFrm.Designer.vb:912.. frame line y (DiagramLine60, 17, 20, 14, 16, 13, 11, 01)
            Case 765 : Return 346 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:419); must lie within 0..colcount = CHV(253) and be distinct
            Case 767 : Return 103 ' machine: PassTrialCalculator.vb:300
            Case 768 : Return 104 ' machine: PanelBuilder.vb:501
            Case 773 : Return 669 ' decided: SigmaFrm.Designer.vb:2139 BlueBorder6 height (2209,2219 the Dock Left FirstPanel/FirstBorderPanel): TabPage1's columns start at y 148 and the pages are 811 tall (PreviewTab 92+714+5), so 663 (held); 669 nearest residue 3; bound/top slot (upperBound, lastIndex, itemCount, number, dlg_i) of MenuBuilder, PanelBuilder, ReportLayoutBuilder2, ScreenLayoutBuilder, ToolbarBuilder(.2), LayoutBuilder4 above their held slots (421) and CHV(474); as a slot it exceeds the bound CHV(454)=450 of FormLayoutBuilder2/RibbonLayout2/... (no free value of residue 3 lies in 421..450); ColorChooserFrm.Designer.vb:1367 TabIndex
            Case 774 : Return 8220 ' decided: LayoutModule.vb:41 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 776 : Return 703 ' decided: AxisExtendFrm.Designer.vb:239,551 SettingsPanel/DiagramContainer width inside ContentPanel at x=10
            Case 792 : Return 8260 ' decided: RibbonBuilder.vb:38 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 798 : Return 805 ' decided: MetaDisplay3DFrm.Designer.vb:230,265 ChartControl/ScrollContentPanel width (dock fill): CHV(546)=817 less the 1 px borders and padding 5+5 = 805
            Case 801 : Return 803 ' decided: OptionsFrm.2.designer.vb:1439 OkButton.Left (anchored Bottom|Right) in FooterPanel (1021 wide at run time): OK 803..903, then Cancel CHV(4058)=911..1011 and a 10 px margin; MetaDisplay3DFrm.Designer.vb:276,1102 ChartHostPanel/HeaderPanel width (docked in the scroll panel of the CHV(807)=827-wide form, about 827 - 24)
            Case 803 : Return 435 ' decided: FormBuilder.vb:834 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 805 : Return 436 ' decided: FormBuilder.vb:96 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 806 : Return 707 ' decided: MenuScreens.vb:696,845 upperBound and top slot (ids 346, 347) above their slots CHV(664)=693, CHV(332)=680, CHV(773)=669; slot <= CHV(69)=718 (MenuBuilder2.vb:373,639); ToolbarBuilder.2.vb:455-838 Case labels +0..3 answer 707..710 (handlers, no other screen); BuildRangeButton value1 elsewhere; was 437
            Case 807 : Return 827 ' decided: OptionsFrm.2.designer.vb:218,1527 client/FormBackPanel height: footer 45 + BlueBorderPanel CHV(555)=779 + 5 - 2; the tab pages get about 730 px, room for the seven stacked headings of GeneralTab (about 680 px at run time); MetaDisplay3DFrm.Designer.vb:166,1157 client/FormBackPanel width (holds ChartHostPanel CHV(801)=803 and tab pages CHV(553)=773); ToolbarBuilder.2.vb:636,768,889 BuildRangeButton value1, stored
            Case 810 : Return 116 ' machine: PassSolver.vb:41 clsCrsStudyMethods.vb:525
            Case 812 : Return 357 ' decided: OptionsFrm.2.designer.vb:621 Label372.Location x (anchored Top|Right, width CHV(821)=87, right edge 444, level with Label352 337+103=440 and Label302 347+71=418 before the split button); ColorChooserFrm.Designer.vb:1856,2106 ColorLabel3/ChannelSpin3 TabIndex
            Case 813 : Return 352 ' decided: LayoutBuilder4.vb:472 LayoutColumns column left (siblings CHV(1290)=280, CHV(136)=299, CHV(454)=450); OptionsFrm.2.designer.vb:1040 ShowTooltipsCheck width (AutoSize); ColorChooserFrm.Designer.vb:2092 ChannelSpin2.TabIndex
            Case 814 : Return 570 ' decided: BorderBoxFrm.Designer.vb:229.. section panel/heading width (MarkerPanel, StylePanel ...) at x=10 inside CHV(140); AxisExtendFrm.Designer.vb:256 label row y, inside CHV(989)
            Case 815 : Return 8720 ' decided: ToolbarBuilder.2.vb:966 Case label range base, +0..1; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 816 : Return 107 ' machine: ApproximationMath.8.vb:256
            Case 817 : Return 108 ' machine: PowerProp2CalcB.vb:112
            Case 818 : Return 8880 ' decided: OptionsPageBuilder.vb:9 Case label base, +0..12; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 821 : Return 87 ' array fill: ColorChooserFrm.3.vb:150 ColorChooserFrm.3.vb:268
            Case 833 : Return 146 ' machine: PowerCalculator23.vb:175 PowerSearchOne2.vb:121 (+2)
            Case 843 : Return 203 ' AssetBuilder F23 shade 7 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22; colour (255,203,0) F3 gold
            Case 845 : Return 199 ' AssetBuilder F23 shade 3 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 887 : Return 227 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 945 : Return 347 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:414); must lie within 0..colcount = CHV(253) and be distinct
            Case 953 : Return 255 ' machine-like: AssetBuilder InitPalette cube loop 63+32k must equal it for the 8-step inner loop (14-slot blocks 0..13 the swaps read); white RGB(255,255,255); slot 255 = F4 shade 1
            Case 956 : Return 243 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 4 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 959 : Return 589 ' decided: MetaDisplay3DFrm.Designer.vb:176,194 ContentPanel/MainSplitContainer height: chart panel CHV(1302)=283 + splitter 5 + settings panel CHV(268)=296 = 584, next of the residue (FixedPanel Panel2 keeps 301 >= 296); MenuBuilder.vb:652 and OptionsPageBuilder.vb:1171 BuildToolButtonSimple value1, stored; ToolbarBuilder.2.vb:1224,1319 inner id tests of the Case CHV(392)=8740,+3,+7 block give way (only ids of the no-procedure band reach them); distinct
            Case 963 : Return 209 ' AssetBuilder F23 shade 13 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 967 : Return 81 ' array fill: ColorChooserFrm.3.vb:144 ColorChooserFrm.3.vb:262
            Case 980 : Return 438 ' decided: FormBuilder.vb:205 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 984 : Return 204 ' AssetBuilder F23 shade 8 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 988 : Return 1084 ' decided: LayoutModule2.vb:1229 Case label (group-sequential screen, 4th of 4): no procedure is pinned to it, and 1084 lies above every procedure id; SigmaFrm.Designer.vb:2399 ActionButton x (anchored Bottom|Right) in ContentPanel CHV(133)=1194: 1194 - its width CHV(149)=100 - 10
            Case 989 : Return 618 ' decided: AxisExtendFrm.Designer.vb:239,551 SettingsPanel/DiagramContainer height inside ContentPanel at y=10; above the label row CHV(814)
            Case 994 : Return 8400 ' decided: ScreenLayoutBuilder.vb:25 Select Case base, Case 0..6,9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 997 : Return 577 ' from code: StatisticsHelpers.vb:495 the range after the CHV(451)=576 row starts next to it; ButtonSetLoader.4.vb:1313,1328 the middle table's last exact id, after CHV(451)
            Case 998 : Return 375 ' decided: ChiSquareFrm.Designer.vb:1187 ButtonBarPanel.TabIndex, its only use, after its siblings MainSplitter 0 and ButtonPanel 1; any value >= 0 works, so the lowest free value of the residue
            Case 999 : Return 788 ' decided: client width of FillColorFrm/FillColorFrm2 (FillColorFrm.2.vb:1294,1324; FillColorFrm2.vb:1484,1520): the right-docked 101-wide swatch strip sits at x CHV(763)=686 in both designers (686+101 = 787, +1 for the residue); also the base of ButtonSetLoader.8.vb:151 GetMessage's third table (offsets 0..13), which has no caller: 788..801 lie above CHV(77)=316, outside CHV(136)'s 299..408 that the earlier Select takes, and below CHV(63)'s 8020.., so that table stays reachable and disjoint; an 8000-band base would make the window 8000 wide
            Case 1000 : Return 109 ' machine: ExtraPowerCalc.vb:43 FormLayoutBuilder.vb:1305
            Case 1001 : Return 758 ' decided: height of the blue-bordered content panel and of the right swatch strip (FillColorFrm.2.vb:1113 SelectionPanel, :1306 ColorGridPanel; FillColorFrm2.vb:1279 BorderPanel, :1496 SidePanel): holds padding 1+10, the docked sections 56+48+63 and the heading panel CHV(3202)=566 (2+20+167+566 = 755 <= 758); from y 5 it ends 4 px above the footer at 812-45
            Case 1002 : Return 731 ' decided: OptionsFrm.2.designer.vb:267-1361 height of the eight tab pages (the TabControl sets it: OptionsTabs CHV(4562)=755 less the tab strip, pages at y CHV(88)=25, and 4 px is about 726..733)
            Case 1003 : Return 764 ' decided: designer y of the bottom-docked button strip (FillColorFrm.2.vb:1315 PreviewPanel, FillColorFrm2.vb:1505 FooterPanel), client height 812 - 45 = 767 rounded to the residue; docking places it at 767 at run time
            Case 1008 : Return 985 ' decided: BorderBoxFrm.Designer.vb:159,1161 form/FormBackPanel height; BottomPanel at CHV(3177) plus 45 fits inside
            Case 1009 : Return 147 ' machine: PowerAnalysisHelpers.vb:600 PowerCalculator28.vb:190 (+3)
            Case 1031 : Return 597 ' decided: BuildRangeButton value1 (FormLayoutBuilder4.vb:54, LayoutDefinitions.vb:92..577, ToolbarLayoutBuilder.vb:611,617), stored in the item's number list; ColorChooserFrm.Designer.vb:1565 TabIndex; distinct
            Case 1067 : Return 244 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 5 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 1081 : Return 8360 ' decided: ControlLayoutBuilder3.vb:30 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1105 : Return 216 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 6 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 1106 : Return 439 ' decided: FormBuilder.vb:865 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 1109 : Return 440 ' decided: FormBuilder.vb:834 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 1136 : Return 441 ' decided: FormBuilder.vb:1010 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 1144 : Return 598 ' decided: SigmaFrm.Designer.vb:1429 Cell39Label width (AutoSize, its text sets the width); BuildButtonBasic value1 (stored) at ControlLayoutBuilder3.vb:1104 and MenuBuilder.vb:606; ColorSwatch83.TabIndex
            Case 1145 : Return 609 ' decided: BuildButtonBasic value1 (ControlLayoutBuilder3.vb:1105, MenuBuilder.vb:607), stored; ColorChooserFrm.Designer.vb:1799 TabIndex; distinct
            Case 1146 : Return 148 ' machine: DetailSolver.vb:167 PowerCalculator19.vb:560 (+5)
            Case 1150 : Return 8440 ' decided: ReportLayoutBuilder2.vb:35 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1156 : Return 8860 ' decided: PanelBuilder.vb:819 Case label range base, +0..1; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1157 : Return 622 ' certain: MT19937 second pass ends at N-2 (PseudoRandom.vb:72)
            Case 1160 : Return 623 ' certain: MT19937 last slot N-1 (PseudoRandom.vb:77,78)
            Case 1161 : Return 751 ' decided: MetaDisplay3DFrm.Designer.vb:540 ElevationCaption x, caption of the enable-box column (LabelsPanel rows at x CHV(16)=112 + CHV(1533)=641 = 753), at the column like ViewerCaption CHV(155)=402 over the spins; ControlLayoutBuilder2.vb:287,551,556,559,797,802,805 ReportForm slot <= formcount CHV(3176)=900; distinct
            Case 1162 : Return 810 ' decided: LayoutBuilder7.vb:20 Select Case base (Case 0..4, 8): answers 810..814, 818, which have handlers and no other screen; ControlLayoutBuilder2.vb:268,531,781 slot under its bound 900
            Case 1163 : Return 767 ' decided: OptionsFrm.2.designer.vb:1400 ButtonPanel.Left (5 px spacer docked right of BlueBorderPanel: 1031-5-250-5 = 771, docking sets it); ControlLayoutBuilder2.vb:288,552-806 ReportForm slot, <= formcount CHV(3176)=900
            Case 1164 : Return 624 ' certain: MT19937 N, block regenerated when the read position reaches it (PseudoRandom.vb:61)
            Case 1167 : Return 830 ' decided: ToolbarLayoutBuilder.vb:24 Select Case base (Case 0..4): answers 830..834, which have handlers and no other screen; ControlLayoutBuilder2.vb:111,365,627 slot under its bound 900
            Case 1169 : Return 970 ' decided: ColorChooserFrm.Designer.vb:2199,2254 FormBackPanel2 height = client height: tab area 5..678 (CHV(1539)=673), OuterPanel to 683, PreviewBorderPanel at CHV(69)=718, 203 high, to 921, then 4 px and the bottom-docked 45-high SidePanel (925..970)
            Case 1178 : Return 730 ' decided: CatalogBuilder.vb:23 Select Case base (Case 0..5, 9): answers 730..735, 739, which have handlers and no other screen; ControlLayoutBuilder2.vb:99,358,620 slot under its bound 900; MetaDisplay3DFrm.Designer.vb:616,685,755 panel width at x CHV(16)=112, right edge 842 like its sibling rows (CHV(69)=718 at x 124)
            Case 1180 : Return 643 ' decided: MetaDisplay3DFrm.Designer.vb:166,1157 client/FormBackPanel height: padding 5 + content CHV(959)=589 + bottom bar 45 = 639, next of the residue, so the chart panel (Panel1) gets 643-50-5-301 = 287 >= its CHV(1302)=283 border panel; ToolbarBuilder.vb:826 BuildRangeButton value2, stored; distinct
            Case 1182 : Return 647 ' decided: OptionsFrm.2.designer.vb:276 HeadingPanel442.Top, last of GeneralTab's top-docked headings: 10+126+86+135+125+69+96 = 647 with the held heights CHV(335),CHV(204),CHV(37),CHV(303),CHV(279),CHV(47) (CHV(39)=136 confirms the chain); :1406 FooterBorderPanel.Left (Dock Right, docking puts it at 776); OptionDispatcher.vb:180 routing code (ApplyOption has no caller)
            Case 1184 : Return 233 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 1185 : Return 790 ' decided: FormLayouts.vb:19 Select Case base (Case 0..6, 9): answers 790..796, 799, which have handlers and no other screen; ControlLayoutBuilder2.vb:265,521,771 slot under its bound 900; button values elsewhere (stored only)
            Case 1194 : Return 82 ' array fill: ColorChooserFrm.3.vb:145 ColorChooserFrm.3.vb:263
            Case 1218 : Return 380 ' decided: FormBuilder.vb:1039 CreateField width (siblings CreateField(90|116|245, 60|100|120)); a plain field width
            Case 1235 : Return 737 ' decided: OptionsFrm.2.designer.vb:267-1361 width of the eight tab pages (the TabControl sets it: OptionsTabs CHV(675)=743 less 8, 736 at run time); holds the headings CHV(2035)=713 plus page padding 2 x 10
            Case 1245 : Return 694 ' decided: AxisExtendFrm.Designer.vb:983 DiagramLine53.X2
            Case 1252 : Return 603 ' decided: BorderBoxFrm.Designer.vb:227 MarkerPanel.Top
            Case 1290 : Return 280 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1300 : Return 282 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1302 : Return 283 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1304 : Return 284 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1309 : Return 285 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1326 : Return 78 ' array fill: ColorChooserFrm.3.vb:137 ColorChooserFrm.3.vb:257
            Case 1327 : Return 198 ' AssetBuilder F23 shade 2 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 1338 : Return 575 ' decided: StatisticsHelpers.vb:477 top of the N range 201..it interpolated between the N=200 row and the CHV(451) row, so meant to be CHV(451)-1; ButtonSetLoader.4.vb:61,1313 needs CHV(451) and CHV(997) above CHV(3274)=563, and 575 is the lowest value of the residue above 563 whose successors 576/577 are free for CHV(451)/CHV(997); RibbonBuilder.vb:1617,1847,2063 t() slot <= r = CHV(451); FillColorFrm.2.vb:1317 PreviewPanel and FillColorFrm2.vb:1507 FooterPanel width (Dock Bottom, docking sets it); OptionsFrm Left of Button13/16/242 in the TableLayoutPanel (no effect)
            Case 1358 : Return 79 ' array fill: ColorChooserFrm.3.vb:138 ColorChooserFrm.3.vb:258
            Case 1361 : Return 615 ' decided: value1 of BuildSectionText/BuildTextBox/BuildTextItem/BuildSpinner (LayoutDefinitions, LayoutModule, RibbonLayout2, ToolbarLayoutBuilder2) and value2 of BuildFullButtonHeight (RibbonBuilder, RibbonLayout2, ToolbarBuilder, ToolbarLayoutBuilder2), all stored; ColorChooserFrm.Designer.vb:1817 TabIndex; distinct
            Case 1366 : Return 726 ' decided: SigmaFrm.Designer.vb:360,371 LeftContentPanel/RightContentPanel width (Fill in TopBorderPanel): SettingsTabs CHV(1516)=700 + 2xCHV(4) padding = 720 (held) -> next free; LayoutModule.vb:114, RibbonBuilder.vb:825,1016,1206,1389 BuildToolButtonSimple value1, a stored number
            Case 1370 : Return 217 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 7 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255; row-7 list has one of F5/F20 missing, taken as F20
            Case 1392 : Return 5000 ' decided: ToolTip.AutoPopDelay in ms (FillColorFrm.2.vb:595, FillColorFrm2.vb:665; set after AutomaticDelay CHV(158)=200, whose own 10x would be 2000), the usual 5 s; itmax of SearchNoncentralityLimit (ApproximationMath.3.vb:418), the shared budget of bracketing and bisection: a replica converges to 1E-12 in at most ~1750 steps for a 0.05..20000, p 1E-10..1-1E-10, and the loop always stops at itmax; BuildButtonSimple/BuildTypedButtonSimple value2 (CatalogBuilder.vb:849, LayoutModule.vb:228), stored in the item's DataArray; distinct
            Case 1460 : Return 442 ' decided: FormBuilder.vb:1020 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 1465 : Return 8640 ' decided: ToolbarBuilder.2.vb:39 Case label shared with CHV(1146); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1495 : Return 206 ' AssetBuilder F23 shade 10 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 1514 : Return 400 ' decided (moved from 200, which is palette slot F23 shade 4 = CHV(158)): iteration cap, df, startup rows; preset Table8Count in ResourceBootstrap
            Case 1515 : Return 735 ' decided: AxisExtendFrm.Designer.vb:183,1539 form/FormBackPanel width; outermost, so the largest width of the form; also a ControlLayoutBuilder2 slot, kept <= CHV(3176)
            Case 1516 : Return 700 ' decided: AxisExtendFrm.Designer.vb:183,1539 form/FormBackPanel height; FooterPanel (CHV(1548)+45) fits inside
            Case 1517 : Return 271 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1518 : Return 725 ' decided: AxisExtendFrm.Designer.vb:192,1510 BlueBorderPanel and FooterPanel width, inside the form width at x=5
            Case 1519 : Return 640 ' decided: AxisExtendFrm.Designer.vb:192 BlueBorderPanel height, ends above FooterPanel.Top CHV(1548)
            Case 1520 : Return 723 ' decided: AxisExtendFrm.Designer.vb:202,212 ContentPanel/InnerPanel width inside BlueBorderPanel at x=1
            Case 1521 : Return 638 ' decided: AxisExtendFrm.Designer.vb:202,212 ContentPanel/InnerPanel height inside BlueBorderPanel at y=1
            Case 1522 : Return 601 ' decided: AxisExtendFrm.Designer.vb:213 InnerPanel.TabIndex; only distinct
            Case 1523 : Return 602 ' decided: AxisExtendFrm.Designer.vb:240 SettingsPanel.TabIndex; only distinct
            Case 1524 : Return 604 ' decided: AxisExtendFrm.Designer.vb:256 ExtendXLeftLabel.Left; DiagramLine04.Y1
            Case 1525 : Return 605 ' decided: AxisExtendFrm.Designer.vb:278 ExtendYTopLabel.Left; DiagramLine03/05..07.Y2
            Case 1526 : Return 606 ' decided: AxisExtendFrm.Designer.vb:311,333 RightSideLabel/BottomSideLabel.Top (pair shares the row)
            Case 1527 : Return 273 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1528 : Return 214 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 4 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 1529 : Return 242 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 3 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12; colour (255,242,191) F4
            Case 1530 : Return 616 ' decided: AxisExtendFrm.Designer.vb:608.. arrow row: DiagramLine76/82 y; heads at CHV(1531) above and CHV(1532) below
            Case 1531 : Return 611 ' decided: AxisExtendFrm.Designer.vb:617 arrow head y, above the row CHV(1530)
            Case 1532 : Return 621 ' decided: AxisExtendFrm.Designer.vb:625 arrow head y, below the row CHV(1530)
            Case 1533 : Return 641 ' decided: AxisExtendFrm.Designer.vb:632.. next arrow row: DiagramLine79/85 y; heads CHV(747) above, CHV(127) below
            Case 1534 : Return 660 ' decided: AxisExtendFrm.Designer.vb:655.. right end X2 of the right-hand arrows (X1 338/347) and Y1/Y2 of the vertical arrows
            Case 1535 : Return 663 ' decided: AxisExtendFrm.Designer.vb:750.. vertical arrow x (DiagramLine94..96, 66..68)
            Case 1536 : Return 658 ' decided: AxisExtendFrm.Designer.vb:751 arrow head x left of CHV(1535)
            Case 1537 : Return 665 ' decided: AxisExtendFrm.Designer.vb:753 arrow head y of the vertical arrows, beside CHV(1534)
            Case 1538 : Return 668 ' decided: AxisExtendFrm.Designer.vb:759 arrow head x right of CHV(1535)
            Case 1539 : Return 673 ' decided: AxisExtendFrm.Designer.vb:774.. second vertical arrow x (DiagramLine97..99, 69..71)
            Case 1540 : Return 681 ' decided: AxisExtendFrm.Designer.vb:898.. vertical frame line x (DiagramLine72, 63, 65, 01)
            Case 1541 : Return 689 ' decided: AxisExtendFrm.Designer.vb:913.. frame line (DiagramLine60.Y2, 62, 63, 12, 10, 11, 08, 09, 02)
            Case 1542 : Return 254 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 15 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12; colour (0,191,254) F3 sky
            Case 1543 : Return 253 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 14 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12; colour (235,255,253) pastel
            Case 1544 : Return 702 ' decided: AxisExtendFrm.Designer.vb:1390,1408 DiagramLine12/11.X2
            Case 1545 : Return 705 ' decided: AxisExtendFrm.Designer.vb:1399.. DiagramLine10/08/09.X2
            Case 1546 : Return 708 ' decided: AxisExtendFrm.Designer.vb:1436.. DiagramLine03/05..07.Y1; HypothesisSolver Select Case offset, only distinct there
            Case 1547 : Return 608 ' decided: AxisExtendFrm.Designer.vb:1497 HintLabel location (x = y)
            Case 1548 : Return 650 ' decided: AxisExtendFrm.Designer.vb:1508 FooterPanel.Top, below BlueBorderPanel (5+CHV(1519)) and within the form height
            Case 1549 : Return 348 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:370); must lie within 0..colcount = CHV(253) and be distinct
            Case 1550 : Return 215 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 5 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 1562 : Return 685 ' decided: ControlFactory.vb:18 Select Case base (Case 0..4, a module of the screen list): answers 685..689, which all have handlers and no other screen; SigmaFrm.Designer.vb:404..2128 tab-page width (the tab control sets it) and :2286,2296 ThirdPanel/ThirdBorderPanel (Top in TabPage1, no padding); MetaDisplay3DFrm.Designer.vb:371,395 check boxes' x, right of ZoomPanel/TimerPanel (x 124); FormatWithCount/FormatQuoted/BuildToolButtonSimple value1 (stored)
            Case 1565 : Return 634 ' decided: RibbonBuilder.vb:641,842,1033,1223,1406 t slot <= r = CHV(735) (h_cca: 717); ColorChooserFrm.Designer.vb:1736 ColorSwatch80.TabIndex
            Case 1636 : Return 443 ' decided: FormBuilder.vb:545 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 1639 : Return 444 ' decided: FormBuilder.vb:547 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 1690 : Return 1004 ' decided: PASSFrm.2.designer.vb client width: ClientSize and the width of the top-docked PanelFive/PanelOne/SplitterPanel/MainPanel (their y = CHV(30), CHV(203), CHV(204), CHV(335) chain fits the table); also a panel item number in the group-sequential code, below ItemCapacity CHV(4721); distinct
            Case 1694 : Return 1697 ' decided: LayoutModule2.vb:26 itemCount (ReDim :34) of the first group-sequential screen and its last slot items(CHV(1694)) (:236,647,1007,1338; also LayoutBuilder6.vb:207-2022 ids()): above every GS item number (held CHV(1690)=1004, 1301..1367 here), below ItemCapacity CHV(4721)=2000 with room above it for the other GS bounds CHV(1814), CHV(2079), CHV(1630), CHV(1793), which hold this slot too; OptionsFrm.2.designer.vb:704 Label47.TabIndex
            Case 1702 : Return 1302 ' from code: WmwPowerCalculator.vb:338 SAPType set for 'N1 by input, N2 by set' must be one of the codes the Case at :206 handles (CHV(3225), CHV(3225)+1, CHV(3143), CHV(3143)+1), so CHV(3225)+1 = 1302 (exact); LayoutBuilder6.vb:216-2029 and LayoutModule2.vb:246-1345 GS slot, <= itemCount CHV(1694)=1697; OptionsFrm.2.designer.vb:749,784 LoggingHeadingPanel/HistoryLabel TabIndex
            Case 1703 : Return 1313 ' decided: group-sequential item number: LayoutBuilder6.vb:219-2030 and LayoutModule2.vb:249-1346 slot, <= itemCount CHV(1694)=1697 and above the held GS item 1004, read back as panel(CHV(1703)).ValueArray(0) by DesignSheetWriter.vb:78, GroupSequentialDesigner.vb:90 and the other GS handlers; OptionsFrm.2.designer.vb:771 LoggingLabel.TabIndex
            Case 1704 : Return 1319 ' decided: group-sequential item number: LayoutBuilder6.vb:220-2031 and LayoutModule2.vb:250-1347 slot, <= itemCount CHV(1694)=1697, read back by DesignSheetWriter.vb:79, GroupSequentialDesigner.vb:91 and the other GS handlers; OptionsFrm.2.designer.vb:755 Label02.TabIndex
            Case 1724 : Return 1325 ' decided: group-sequential item number: LayoutBuilder6.vb:271-2058 and LayoutModule2.vb:297-1375 slot, <= itemCount CHV(1694)=1697; OptionsFrm.2.designer.vb:570 PortLabel.TabIndex
            Case 1725 : Return 1331 ' decided: group-sequential item number: LayoutBuilder6.vb:273-2060 and LayoutModule2.vb:299-1377 slot, <= itemCount CHV(1694)=1697; OptionsFrm.2.designer.vb:469 ServerAddressLabel.TabIndex
            Case 1731 : Return 1337 ' decided: group-sequential item number: LayoutBuilder6.vb:290-2074 and LayoutModule2.vb:313-1391 slot, <= itemCount CHV(1694)=1697; OptionsFrm.2.designer.vb:558 Label352.TabIndex
            Case 1735 : Return 1343 ' decided: group-sequential item number: LayoutBuilder6.vb:298-2082 and LayoutModule2.vb:321-1399 slot, <= itemCount CHV(1694)=1697; OptionsFrm.2.designer.vb:778 TimeoutLabel.TabIndex
            Case 1739 : Return 394 ' decided: LayoutBuilder6.vb:314,685,1015,1400,1754,2094 rowWidth and LayoutModule2.vb:337,736,1079,1410 textOffset2, the width of the nine indented labels of the second block (the first block's labelWidth is CHV(261)=166); ColorSwatch68.TabIndex
            Case 1743 : Return 565 ' decided: LayoutBuilder6.vb:324,691,1021,1406,1760,2100 ids() and LayoutModule2.vb:343,744,1085,1416 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; ControlLayoutBuilder2.vb:118,122,382,383,405,645,646,664 BuildRangeButton value1, stored; MetaDisplay3DFrm.Designer.vb:1023 ScaleLabel.TabIndex (any >= 0); distinct
            Case 1744 : Return 571 ' decided: LayoutBuilder6.vb:326,693,1023,1408,1762,2102 ids() and LayoutModule2.vb:345,746,1087,1418 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; ControlLayoutBuilder2.vb:119,379,639 BuildRangeButton value1, stored; MetaDisplay3DFrm.Designer.vb:979 ShadowLabel.TabIndex (any >= 0); distinct
            Case 1745 : Return 667 ' decided: LayoutBuilder6.vb:328,695,1025,1410,1764,2104 ids() and LayoutModule2.vb:347,748,1089,1420 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; ControlLayoutBuilder2.vb:380,640 BuildRangeButton value1, stored; MetaDisplay3DFrm.Designer.vb:935 AzimuthLabel.TabIndex (any >= 0); distinct
            Case 1756 : Return 583 ' decided: LayoutBuilder6.vb:350,717,1047,1432,1786,2126 ids() and LayoutModule2.vb:369,770,1111,1442 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:462 ZoomLabel.TabIndex (any >= 0); distinct
            Case 1759 : Return 8820 ' decided: BuildSheet.vb:561 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1763 : Return 613 ' decided: LayoutBuilder6.vb:372,733,1063,1448,1802,2142 ids() and LayoutModule2.vb:388,786,1126,1457 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:544 ElevationCaption.TabIndex (any >= 0); distinct
            Case 1781 : Return 619 ' decided: LayoutBuilder6.vb:411,771,1098,1483,1837,2177 ids() and LayoutModule2.vb:428,821,1163,1492 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:584 WidthLabel.TabIndex (any >= 0); distinct
            Case 1782 : Return 625 ' decided: LayoutBuilder6.vb:412,772,1099,1484,1838,2178 ids() and LayoutModule2.vb:429,822,1164,1493 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:421,574 ViewerLabel/DepthLabel.TabIndex (any >= 0); distinct
            Case 1783 : Return 631 ' decided: LayoutBuilder6.vb:413,773,1100,1485,1839,2179 ids() and LayoutModule2.vb:430,823,1165,1494 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:564 ViewLabel.TabIndex (any >= 0); distinct
            Case 1784 : Return 637 ' decided: LayoutBuilder6.vb:414,774,1101,1486,1840,2180 ids() and LayoutModule2.vb:431,824,1166,1495 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:364 DirectionLabel.TabIndex (any >= 0); distinct
            Case 1787 : Return 649 ' decided: LayoutBuilder6.vb:417,777,1104,1489,1843,2183 ids() and LayoutModule2.vb:434,827,1169,1498 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:871 ShadeLabel.TabIndex (any >= 0); distinct
            Case 1788 : Return 655 ' decided: LayoutBuilder6.vb:418,778,1105,1490,1844,2184 ids() and LayoutModule2.vb:435,828,1170,1499 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:891 TitleLabel.TabIndex (any >= 0); distinct
            Case 1789 : Return 661 ' decided: LayoutBuilder6.vb:419,779,1106,1491,1845,2185 ids() and LayoutModule2.vb:436,829,1171,1500 items() group-sequential slot/item number; below the held item CHV(1690)=1004 that every one of those Cases already writes, so it fits idCount CHV(1630)/CHV(1793) and itemCount CHV(1694)=1697/CHV(1814)/CHV(2079) (all >= 1004) and ItemCapacity CHV(4721)=2000; MetaDisplay3DFrm.Designer.vb:861 LightLabel.TabIndex (any >= 0); distinct
            Case 1790 : Return 196 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 15 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 1795 : Return 1349 ' decided: group-sequential item number: LayoutBuilder6.vb:527,868,1609,1949 slot, <= the bounds CHV(1793) (unsettled) and CHV(1694)=1697; OptionsFrm.2.designer.vb:446 Label56.TabIndex
            Case 1850 : Return 219 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 9 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 1854 : Return 278 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1858 : Return 279 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1880 : Return 186 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 5 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 1884 : Return 239 ' AssetBuilder: ramp loops need condp 31..239 (14 slots per ramp, F7=16..27); shade-15 red RGB(255,v,v) lighter than slot 174 (255,224,224); slot F23 shade 15, 240..254 being F21
            Case 1885 : Return 212 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 2 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 1946 : Return 274 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1955 : Return 276 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1958 : Return 275 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1966 : Return 277 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1982 : Return 445 ' decided: FormBuilder.vb:400 BuildRangeButton value2, stored in the item's DataArray (+1); distinct
            Case 1985 : Return 1355 ' decided: group-sequential item number read by GroupSequentialDesigner.vb:61 (count format), in the GS item band; MenuBuilder2.vb:361,499,598,612 BuildRangeButton value1, stored; OptionsFrm.2.designer.vb:333 Label54.TabIndex
            Case 1986 : Return 642 ' decided: SigmaFrm.Designer.vb:1850,2091,2325 Label4/Label12/FifthLabel width at x 8 in the heading panels (CHV(3451), 660 when docked); ControlLayoutBuilder2.vb:196,453,709 ReportForm slot (<= CHV(3176)=900) that the GS handlers read as ZeroMethod (DesignSheetWriter.vb:57, GroupSeqDesignModule.vb:39, GroupSeqDesigner2.vb:75, GroupSequentialDesigner.vb:68, GroupSequentialDesigner3.vb:34); LayoutBuilder4.vb:589,628,706 Case label inert (section 1 runs only for codes 100, 8944, 8945)
            Case 2012 : Return 709 ' decided: MetaDisplay3DFrm.Designer.vb:1135 OkButton x in the ButtonBarPanel (width CHV(546)=817, button CHV(149)=100, anchored top-right): 709..809, 8 px from the right edge
            Case 2020 : Return 761 ' decided: OptionsFrm.2.designer.vb:232,240 TopPanel/BottomPanel width (Dock Fill in BlueBorderPanel, 1031-265-2 = 764 at run time); ToolbarBuilder.vb:647 BuildRangeButton value2, stored
            Case 2021 : Return 8520 ' decided: LayoutModule2.vb:885 Case label (group-sequential screen, 3rd of 4); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 2029 : Return 763 ' decided: MetaDisplay3DFrm.Designer.vb:1115 HelpButton x in the HeaderPanel (width CHV(801)=803, padding 10, button CHV(66)=26, anchored top-right): 763..789, 14 px from the right edge
            Case 2032 : Return 7153 ' decided: Tag of the browse button beside a row's text box (PanelFrm.3.vb:79, 244); read nowhere (OnBrowseButtonClick finds the row by Array.IndexOf), distinct
            Case 2033 : Return 711 ' decided: SigmaFrm.Designer.vb:838,897,1236,1295,1465,1524 Fill-docked inner panel height = border panel CHV(225)=714 - Padding(1) both sides = 712, nearest residue 3; ColorChooserFrm.Designer.vb:1790 TabIndex
            Case 2035 : Return 713 ' decided: OptionsFrm.2.designer.vb:278-1389 width of the twenty top-docked heading panels, the width their right-anchored children are placed against: SplitButtons at CHV(3278)=653 (56 wide) end 4 px short, Button75/76 and the label column fit; tab page width less padding 2 x 10 (716 at run time)
            Case 2036 : Return 652 ' decided: BuildButtonSimple value1 (stored, with CHV(2211)) in BuildSheet, CatalogBuilder, FormLayoutBuilder, FormLayoutBuilder4/5, LayoutBuilder7, RibbonLayout; ColorChooserFrm.Designer.vb:1556 ColorSwatch60.TabIndex
            Case 2037 : Return 789 ' decided: ColorChooserFrm.Designer.vb:2199,2254 FormBackPanel2/ClientSize width: left padding 5 + left column (MainPanel CHV(1535)=663 + border 2) + InnerPanel CHV(817)=108 = 778; 789 makes the column 676 so PreviewBorderPanel CHV(3273)=675 lines up under it
            Case 2038 : Return 226 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 2040 : Return 687 ' decided: ColorChooserFrm.Designer.vb:2234 InnerPanel.Location x, Dock Right: 789 - 108 = 681 (held); docking places it
            Case 2041 : Return 688 ' decided: SigmaFrm.Designer.vb:415,1018 height of the undocked ListBorderPanel/Cell06Border at y 111 beside the Left-docked panels of :527,537,1067,1077 (same designer height), which docking stretches to the page bottom (the pages are 811 tall: PreviewTab 92+714+5, so 695); 688 is the nearest free residue value (694, 700 held; the Fill inner panels' stale 668 is reset by docking); FillColorFrm.2.vb:1138,1230,1253,1273 and FillColorFrm2.vb:1311,1410,1436,1456 widths of Top-docked panels (set by docking); PanelBuilder2.vb:1369 FormatCellWithValue value2 (stored); ColorSwatch67.TabIndex
            Case 2043 : Return 231 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 2044 : Return 249 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 10 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 2045 : Return 259 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2046 : Return 262 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2049 : Return 657 ' decided: ColorChooserFrm.Designer.vb:2186 MainPanel height, Dock Fill in SideBorderPanel CHV(1539)=673 with Padding(1) (671, docking sets it); entries slot MenuBuilder2.vb:443,621 (below CHV(69)'s held 673/699), MakeTitle slot PanelBuilder2.vb:474,598 (CHV(667)); ColorChooserFrm.Designer.vb:1295 TabIndex
            Case 2059 : Return 232 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 2060 : Return 234 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 2065 : Return 1361 ' decided: group-sequential item number: LayoutModule2.vb:918,1258 slot, <= itemCount CHV(2079) (unsettled, must be >= CHV(1694)=1697); OptionsFrm.2.designer.vb:688 Label45.TabIndex
            Case 2087 : Return 2500 ' decided: first size of Table0Entries; ReDim Preserve to the loaded count follows
            Case 2095 : Return 446 ' decided: FormBuilder.vb:742 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2153 : Return 356 ' decided: TabIndex of the hidden MoreColorsButton/SystemButton (FillColorFrm.2.vb:996, FillColorFrm2.vb:1099; any value >= 0) and BuildRangeButton value1 in 38 screen rows (FormLayoutBuilder3/4, MenuScreens, ReportLayoutBuilder2, RibbonLayout, ScreenLayout), stored in the item's DataArray; distinct
            Case 2171 : Return 447 ' decided: FormBuilder.vb:910 BuildTypedButtonHeight value3, stored in the item's DataArray; distinct
            Case 2175 : Return 448 ' decided: FormBuilder.vb:972 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2183 : Return 449 ' decided: FormBuilder.vb:952 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2199 : Return 451 ' decided: FormBuilder.vb:908 BuildTypedButtonHeight value3, stored in the item's DataArray; distinct
            Case 2201 : Return 452 ' decided: FormBuilder.vb:960 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2215 : Return 453 ' decided: FormBuilder.vb:967 BuildTypedButtonHeight value3, stored in the item's DataArray; distinct
            Case 2217 : Return 454 ' decided: FormBuilder.vb:927 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2219 : Return 455 ' decided: FormBuilder.vb:982 BuildTypedButtonHeight value3, stored in the item's DataArray; distinct
            Case 2220 : Return 456 ' decided: FormBuilder.vb:928 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2221 : Return 457 ' decided: FormBuilder.vb:929 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2226 : Return 258 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2228 : Return 458 ' decided: FormBuilder.vb:923 BuildTypedButtonLabel value3, stored in the item's DataArray; distinct
            Case 2230 : Return 459 ' decided: FormBuilder.vb:934 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2232 : Return 460 ' decided: FormBuilder.vb:943 BuildTypedButtonHeight value3, stored in the item's DataArray; distinct
            Case 2237 : Return 461 ' decided: FormBuilder.vb:924 BuildTypedButtonLabel value3, stored in the item's DataArray; distinct
            Case 2241 : Return 462 ' decided: FormBuilder.vb:921 BuildTypedButtonHeight value3, stored in the item's DataArray; distinct
            Case 2244 : Return 463 ' decided: FormBuilder.vb:925 BuildTypedButtonLabel value3, stored in the item's DataArray; distinct
            Case 2246 : Return 464 ' decided: FormBuilder.vb:935 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2250 : Return 465 ' decided: FormBuilder.vb:926 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2255 : Return 466 ' decided: FormBuilder.vb:922 BuildTypedButtonLabel value3, stored in the item's DataArray; distinct
            Case 2261 : Return 467 ' decided: FormBuilder.vb:933 BuildTypedButtonLabel value3, stored in the item's DataArray; distinct
            Case 2262 : Return 468 ' decided: FormBuilder.vb:931 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2263 : Return 469 ' decided: FormBuilder.vb:944 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2264 : Return 470 ' decided: FormBuilder.vb:987 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2271 : Return 471 ' decided: FormBuilder.vb:993 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2288 : Return 263 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2290 : Return 264 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2295 : Return 267 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2319 : Return 710 ' decided: BorderBoxFrm.Designer.vb:181,192 SplitterDistance = BlueBorderPanel width (left pane)
            Case 2352 : Return 349 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:371); must lie within 0..colcount = CHV(253) and be distinct
            Case 2354 : Return 8780 ' decided: BuildSheet.vb:18 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 2356 : Return 350 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:413); must lie within 0..colcount = CHV(253) and be distinct
            Case 2357 : Return 682 ' decided: ColorChooserFrm.Designer.vb:1547 ColorSwatch59.TabIndex, its only use; any value >= 0; distinct
            Case 2358 : Return 395 ' decided: OptionsFrm.2.designer.vb:668,676 Button75/Button76.Left (width 200, anchored Top|Right) in GeneralHeadingPanel: 395..595, right of ComboBox482 (126..352) and ComboBox46 (126..222), inside the 713-wide heading
            Case 2397 : Return 187 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 6 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 2399 : Return 197 ' AssetBuilder F23 shade 1 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 2402 : Return 207 ' AssetBuilder F23 shade 11 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 2422 : Return 252 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 13 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 2449 : Return 1007 ' decided: NativeLicenseInterop.vb:87-140 code the checked wrappers return when they skip the licence library: non-zero, so ActivateLicenseFrm ActivationSucceeded (code = 0) stays False and LicenseGate.vb:22 discards the ReadPic result, no check passes; NegBin2Calcs.vb:320 and PoissonDiffSolver.vb:341 scan limits (about 1000 linear steps), BoundaryCalculator.9.vb:533,536 progress interval, ModelCalculations.vb:199 large-sample threshold, PassMath.vb:15 fixed step count, MathHelpers.vb:573 window cap; OptionsFrm.2.designer.vb:800 RetryCountSpinBox.Increment
            Case 2451 : Return 365 ' decided: OptionsFrm.2.designer.vb:337 Label52.Left (anchored Top|Right, width CHV(199)=75, 365..440, level with Label352 337..440) right of ComboBox532 (95..340), left of SplitButton512 at CHV(3278)=653; PanelBuilder2.vb:1422 BuildButtonBasic value1, stored
            Case 2484 : Return 472 ' decided: FormBuilder.vb:1029 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 2502 : Return 473 ' decided: FormBuilder.vb:1036 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 2512 : Return 474 ' decided: FormBuilder.vb:943 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 2513 : Return 475 ' decided: FormBuilder.vb:803 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2514 : Return 476 ' decided: FormBuilder.vb:816 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2536 : Return 8940 ' decided: LayoutBuilder4.vb:520 base of the second routing table (pairs of codes, offsets 0..13 -> sections 1..7); no procedure is pinned to it, so above every procedure id (dispatch key 0..938 + CH(15)); must be <= CHV(2673)
            Case 2575 : Return 477 ' decided: FormBuilder.vb:760 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2576 : Return 478 ' decided: FormBuilder.vb:763 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2579 : Return 269 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2600 : Return 210 ' AssetBuilder F23 shade 14, decided: the slot after the F23 run (211..225 go to F20)
            Case 2602 : Return 910 ' decided: BorderBoxFrm.Designer.vb:203,217,1107 ScrollHostPanel and NotesPanel height, inside the split height CHV(3172); above the notes box CHV(3176)
            Case 2610 : Return 251 ' machine: SampleSizeMath.vb:712 clsCrsStudyMethods.vb:371 (+1)
            Case 2618 : Return 8900 ' decided: FormBuilder.vb:1056 BuildLabelTextOffset value2, stored in the item's DataArray; also LayoutModule2.vb:520 Case label of a group-sequential screen (slots CHV(2074), CHV(1814), CHV(2076) as read by the GS handlers of keys 726/730); the old 479 was procedure id of key 474 (MIX), so moved above every procedure id; distinct
            Case 2619 : Return 8920 ' decided: FormBuilder.vb:1052 BuildLabelTextSimple value2, stored in the item's DataArray; also LayoutModule2.vb:20 Case label of a group-sequential screen (slot CHV(2076) as read by the GS handlers of keys 622/623); the old 480 was procedure id of key 475 (MIX), so moved above every procedure id; distinct
            Case 2628 : Return 1367 ' decided: group-sequential item number: LayoutModule2.vb:841 slot, <= itemCount CHV(1814) (unsettled, must be >= CHV(1694)=1697); OptionsFrm.2.designer.vb:308,341,377,462 TabIndex of Label73/52/60/492
            Case 2669 : Return 804 ' decided: SigmaFrm.Designer.vb:2359 RichTextBox_Notes height (Fill in Panel12, padding 5): BottomBorderPanel height CHV(3447)=816 less 2 border less 10
            Case 2671 : Return 8960 ' decided: LayoutBuilder4.vb:539 first of the three section-8 codes (+0..2); no procedure pinned, above every procedure id; must be <= CHV(2673)
            Case 2673 : Return 8980 ' decided: LayoutBuilder4.vb:44 upper limit of the codes routed by the two offset tables: must be >= the table codes CHV(149)+0..8 = 100..108, CHV(2536)+0..13 and CHV(2671)+0..2, and below the section-9 codes CHV(3430), CHV(4193) (CHV(1516)=700, held for AxisExtendFrm, falls below it, so id 700 is routed by the tables and gets no screen here)
            Case 2708 : Return 792 ' decided: SigmaFrm.Designer.vb:391 SettingsTabs height (Fill in RightContentPanel, padding 10): CHV(3447)-2-20 = 794 -> nearest free; ControlLayoutBuilder2.vb:129,385,393,399,648,654,660 ReportForm slot, <= CHV(3176)=900
            Case 2713 : Return 8060 ' decided: FormLayoutBuilder3.vb:17 Select Case base, Case 0,2..7; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 2773 : Return 237 ' machine: SampleSizeMath.vb:39
            Case 2774 : Return 257 ' decided: AssetBuilder F2 grey, shade 1, placed in write order after white 255
            Case 2775 : Return 8080 ' decided: FormLayoutBuilder4.vb:15 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 2821 : Return 261 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2857 : Return 481 ' decided: FormBuilder.vb:976 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2947 : Return 482 ' decided: FormBuilder.vb:614 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2964 : Return 744 ' decided: SigmaFrm.Designer.vb:404..2128 tab-page height: SettingsTabs 794 less the tab rows (page y CHV(109)=46) and the 4 px bottom border; LayoutBuilder7.vb:775 BuildRangeButton value1, a stored number
            Case 2990 : Return 8100 ' decided: FormLayoutBuilder5.vb:21 Select Case base, Case 0..2,4..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3018 : Return 483 ' decided: FormBuilder.vb:956 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3043 : Return 484 ' decided: FormBuilder.vb:948 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3050 : Return 388 ' from code: FormLayoutBuilder.vb:1550 tells page 8 (selector - CHV(1218)=380 = 8, the only other way into BuildSelectionPage besides selector CHV(3304), which the ElseIf takes) so tecrenum = 380+8 (exact); also the height of the 16-item context menus (FillColorFrm.2.vb:442 HueContextMenu, FillColorFrm2.vb:506 WidthContextMenu): 16 x 24 + 2+2 padding = 388; FormLayoutBuilder5.vb:905 BuildButtonBasic value1, stored; distinct
            Case 3124 : Return 485 ' decided: FormBuilder.vb:452 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3125 : Return 486 ' decided: FormBuilder.vb:457 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3145 : Return 281 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 3146 : Return 8480 ' decided: OptionMenuBuilder.vb:30 Select Case base, Case 0..4; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3166 : Return 8340 ' decided: ControlLayoutBuilder.vb:26 Select Case base, Case 0..4,8,9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3171 : Return 940 ' decided: BorderBoxFrm.Designer.vb:159,1161 (and BorderBoxFrm2) form/FormBackPanel width; holds MainSplitContainer CHV(3172) and BottomPanel
            Case 3172 : Return 920 ' decided: BorderBoxFrm.Designer.vb:180,192,1132 MainSplitContainer size (square), BlueBorderPanel height, BottomPanel width; above NotesPanel height CHV(2602)
            Case 3173 : Return 228 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 3174 : Return 65536 ' high: Decimal flags word for one decimal place (scale 1 << 16): BorderBoxFrm.Designer.vb:496..519 increment 0.5, minimum 0.5, value 1.5
            Case 3175 : Return 236 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 3176 : Return 900 ' decided: BorderBoxFrm.Designer.vb:1120 RichTextBox_Notes height inside NotesPanel CHV(2602); ControlLayoutBuilder2.vb:37 formcount = upper bound of ReportForm, above every slot index that block uses
            Case 3177 : Return 930 ' decided: BorderBoxFrm.Designer.vb:1130 BottomPanel.Top, below the split (CHV(3172)); BottomPanel bottom CHV(3177)+45 < form height CHV(1008)
            Case 3178 : Return 716 ' decided: BorderBoxFrm.Designer.vb:1138 BottomButtonOne.Left inside BottomPanel; AltHypoCalculations Select Case offset, only distinct there
            Case 3179 : Return 806 ' decided: BorderBoxFrm.Designer.vb:1149 BottomButtonTwo.Left, right of BottomButtonOne
            Case 3180 : Return 487 ' decided: FormBuilder.vb:532 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 3182 : Return 894 ' decided: SigmaFrm.Designer.vb:324,2440 form ClientSize/FormBackPanel height = Panel11 28 + MainSplitter + ContentPanel 45, the tallest free value <= CHV(3176)=900 because ControlLayoutBuilder2.vb:281,541,791 use it as a ReportForm slot (the pages' held right-hand panels CHV(225)=714, CHV(529)=697 want tall pages); OptionsFrm.2.designer.vb:224 BlueBorderPanel width (not docked; form width CHV(4762) = this + 265 beside the notes)
            Case 3184 : Return 361 ' decided: MetaDisplay3DFrm.Designer.vb:411 ViewerDirectionLabel.TabIndex (any >= 0); distinct
            Case 3187 : Return 672 ' decided: SigmaFrm.Designer.vb:2318 ThirdHeadingPanel width (Fill, padding 10, in FourthPanel = tab width CHV(1562) - 2 border): 668 (held) -> nearest free
            Case 3189 : Return 247 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 8 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12; colour grey 247 between 240 and white (F18 shade 14)
            Case 3194 : Return 8620 ' decided: ToolbarBuilder.2.vb:39 Case label shared with CHV(1146); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3197 : Return 229 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 3198 : Return 268 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 3199 : Return -2147483648 ' certain: MT19937 UPPER_MASK &H80000000 (PseudoRandom.vb:68,73); Decimal sign flag in designer spin bounds (FillColorFrm.2.vb:430, MetaDisplay3DFrm.Designer.vb:635)
            Case 3200 : Return 580 ' decided: FillColorFrm.2.vb:572 DefaultButton and FillColorFrm2.vb:639 ResetButton x in the bottom button strip: three 100-wide buttons at 0, CHV(293)=290 and 580, ending at 680 inside the strip of the 788-wide client (CHV(999)); ColorChooserFrm.Designer.vb:1781 ColorSwatch510.TabIndex
            Case 3201 : Return 396 ' certain: MT19937 last slot pairs with mt(M-1)=mt(396) (PseudoRandom.vb:78)
            Case 3202 : Return 566 ' decided: height of the underlined heading panel docked top (FillColorFrm.2.vb:1138 HeadingPanel, FillColorFrm2.vb:1311 MainHeadingPanel) holding the 270 and 192 high sections under its label (designer 19+270+1+192+1 = 483, run time 16+462+1 = 479); 401..562 are all held, so the next free value of the residue, leaving white space under the options
            Case 3203 : Return 488 ' decided: FormBuilder.vb:572 LayoutPanelA style number, stored as PlotSubType of each laid-out item; distinct
            Case 3205 : Return 1048576 ' high: MouseButtons.Left (&H100000): the button compared with e.Button in MouseDown handlers (FillColorFrm.3.vb:49,56; GradientFrm.vb:79 starts a drag; GSPlotFrm.7.vb:104) and passed in the synthetic MouseEventArgs that the Enter/Space key handlers send down the same path as a click (GSPlotFrm.7.vb:117, PanelFrm1.vb:130, ScatterPlotFrm1.4.vb:234)
            Case 3208 : Return 1500 ' decided: first size of Table1Entries; ReDim Preserve to the loaded count follows
            Case 3211 : Return 633 ' decided: ChiSquareFrm.Designer.vb:714,884 heights of the Fill-docked InputSectionHeadingPanel/ExpectedHeadingPanel, its only uses (docking sets them; design: parents' CHV(997)=577 less Padding 10+10 = 557 -> nearest free value above, kept above CHV(3212))
            Case 3212 : Return 627 ' decided: ChiSquareFrm.Designer.vb:895 height of the Fill-docked ExpectedPanel, its only use (docking sets it; design: CHV(3211) less its y CHV(102)=29, about 528 -> nearest free value above)
            Case 3214 : Return 389 ' decided: OptionsFrm.2.designer.vb:367 HeadingPanel59.Top (Dock Top, docking puts it near 482 below HeadingPanel31); 401..562 are held, so the free value that keeps it between HeadingPanel31 CHV(126)=369 and HeadingPanel57 CHV(3442)=581
            Case 3216 : Return 489 ' decided: FormBuilder.vb:1006 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3217 : Return 490 ' decided: FormBuilder.vb:1004 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 3218 : Return 491 ' decided: FormBuilder.vb:1003 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 3225 : Return 1301 ' decided: WmwPowerCalculator.vb:206,329 SAPType code 'both group sizes given' (Case CHV(3225), CHV(3225)+1; CHV(1702)=1302 is the +1), away from the other CountB codes 0, 1, 10, 11, 12; PanelBuilder2.vb:1656 LayoutPanel style (stored as PlotSubType); OptionsFrm.2.designer.vb:834 NotesLabel.TabIndex
            Case 3232 : Return 492 ' decided: FormBuilder.vb:1009 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 3233 : Return 493 ' decided: FormBuilder.vb:1007 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 3234 : Return 1373 ' decided: OptionsFrm.2.designer.vb:842 IntervalLabel.TabIndex (a label, any value >= 0); distinct
            Case 3235 : Return 1379 ' decided: OptionsFrm.2.designer.vb:798 ThresholdLabel.TabIndex (a label, any value >= 0); distinct
            Case 3243 : Return 1385 ' decided: OptionsFrm.2.designer.vb:791 RetryLabel.TabIndex (a label, any value >= 0); distinct
            Case 3247 : Return 248 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 9 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 3253 : Return 8800 ' decided: BuildSheet.vb:255 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3254 : Return 921 ' decided: ChiSquareFrm.Designer.vb:263,464,474 width of SpreadTopBorderPanel (not docked, x 5) and of the Bottom-docked SpreadSpacerPanel/SpreadSectionBorderPanel = the Data page's client width: splitter 961..963 (notes pane CHV(3173)=228) less 2 border, 20 TabHostPanel padding, 8 tab borders, 10 page padding = 922..924 (924 measured), so the top panel stays inside; ControlLayoutBuilder2.vb:640 BuildRangeButton value2, a stored number
            Case 3256 : Return 8180 ' decided: LayoutDefinitions.vb:23 Select Case base, Case 0..5; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3270 : Return 8660 ' decided: ToolbarBuilder.2.vb:356 Case label shared with CHV(984); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3273 : Return 675 ' decided: ColorChooserFrm.Designer.vb:2175 PreviewBorderPanel width (not docked) = left column 789 - 5 - 108 = 676, so it ends 1 px inside InnerPanel's edge; 2207,2217 OuterPanel/SideBorderPanel (Dock Top) take the same width from docking; PreviewPanel CHV(1535)=663 fills it
            Case 3274 : Return 563 ' decided: ButtonSetLoader.4.vb:61 the first id test sends ids above it to the middle table, so it must be >= 433 (the upper table's ids CHV(149)=100, CHV(158)+0..3, CHV(136)+0..134 = 299..433) and below the middle-table ids CHV(451), CHV(997); lowest free value of the residue above 433; OptionsFrm.2.designer.vb:490 Label332.Left (anchored Top|Right, width 77, 563..640) right of ComboBox58 (137..387), left of SplitButton32 at CHV(3278)=653; PanelBuilder2.vb:1428 BuildButtonBasic value1, stored
            Case 3275 : Return 367 ' decided: MetaDisplay3DFrm.Designer.vb:604 ShadowValueLabel.TabIndex (any >= 0); distinct
            Case 3276 : Return 373 ' decided: MetaDisplay3DFrm.Designer.vb:535 LabelsPanel.TabIndex (any >= 0); distinct
            Case 3277 : Return 379 ' decided: MetaDisplay3DFrm.Designer.vb:322,842 RotationPanel/ViewTabPanel.TabIndex (any >= 0); distinct
            Case 3278 : Return 653 ' decided: OptionsFrm.2.designer.vb:352-611 Left of the six SplitButtons (56 wide, anchored Top|Right, ending at 709 in the 713-wide headings), right of Label332 563..640 and Label352 337..440; ControlLayoutBuilder2.vb:193,450,706 ReportForm slot <= CHV(3176)=900; LayoutBuilder4.vb:1267,1302,1324 Case arms of section 6, which only 105, CHV(2536)=8940 and 8941 reach, would want CHV(2536)+1 = 8941; no procedure is pinned there and the ReportForm bound rules it out, so those arms stay dead
            Case 3279 : Return 10007 ' decided: OptionsFrm.2.designer.vb:809 RetryCountSpinBox.Value, between Minimum CHV(149)=100 and Maximum CHV(4764)=100001
            Case 3280 : Return 999 ' from code: StatisticsHelpers.vb:495 Case CHV(997) To it ends one below the next row, Case CHV(541)=1000; also FormBuilder.vb:520 FormatCellWithValue value2 and PanelDataHelper.vb:165 Case 1 To it
            Case 3281 : Return 701 ' decided: OptionsFrm.2.designer.vb:1214 LayoutPanel052 width (Dock Fill in SecurityHeadingPanel, left padding 8: 713-8-2 = 703, docking sets it); ToolbarBuilder.2.vb:1429 inner Case would want CHV(392)+1 = 8741 (outer Case :1341), but no procedure is pinned to the CHV(392)=8740 block, so the layout value is kept
            Case 3301 : Return 846 ' decided: SigmaFrm.Designer.vb:2369 ContentPanel.Top (Dock Bottom): CHV(3182)-45 = 849 -> nearest free; GSPlotFrm.5.vb:446 base of the symbol-element group, reached only for selection > CHV(1544)=702, so base+0..8 = 846..854 lie above it (CHV(1234)+0..9 must stay clear of them)
            Case 3304 : Return 951 ' decided: ChiSquareFrm.Designer.vb:218,229 width of the Fill-docked LeftFillPanel/TabHostPanel (docking sets it; LeftBorderPanel CHV(3306) less its 2-px border); FormLayoutBuilder.vb:1522,1552,1557,1665 selector code that reaches BuildSelectionPage besides page 8: outside CHV(1218)=380+0..9 and <> CHV(3050)=388, and above 943 so it answers no real procedure id (FormLayoutBuilder.FillControlLayout is not in PanelFrm's ScreenDefinitions)
            Case 3305 : Return 8700 ' decided: ToolbarBuilder.2.vb:966 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3306 : Return 963 ' decided: PanelBuilder.vb:819..994 Case label and panelId test; no procedure is pinned to it, and 963 lies above every procedure id (dispatch key 0..938 + CH(15)); ChiSquareFrm.Designer.vb MainSplitter.SplitterDistance and left panel width in the CHV(133)=1194 splitter, leaving the notes pane about 226 px as in SigmaFrm
            Case 3311 : Return 695 ' decided: OptionsFrm.2.designer.vb:563,1138 ServerAddressBox/CheckBox42 width (anchored Left|Right at x 11 in the 713-wide headings, 7 px right gap; CheckBox42 wraps its text over two lines of CHV(23)=38)
            Case 3316 : Return 720 ' decided: PASSFrm.2.designer.vb client height: ClientSize and the height of PanelThree/PanelFour (Fill); distinct
            Case 3319 : Return 8500 ' decided: UnitLabels.vb:21 Select Case base, Case 0..5; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3337 : Return 495 ' decided: FormBuilder.vb:488 LayoutPanel style number, stored as PlotSubType of each laid-out item; distinct
            Case 3339 : Return 496 ' decided: FormBuilder.vb:446 FormatCellWithValue value2, stored in the item's DataArray; distinct
            Case 3361 : Return 497 ' decided: FormBuilder.vb:457 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 3362 : Return 498 ' decided: FormBuilder.vb:458 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 3419 : Return 499 ' decided: FormBuilder.vb:96 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3430 : Return 9000 ' decided: LayoutBuilder4.vb:548 section-9 code, must be > CHV(2673); no procedure pinned, above every procedure id
            Case 3442 : Return 581 ' decided: OptionsFrm.2.designer.vb:299 HeadingPanel57.Top (Dock Top, docking puts it near 552; 401..562 held, next free values 563..575 taken here); ControlLayoutBuilder2.vb:397 BuildRangeButton value2, stored
            Case 3445 : Return 922 ' decided: ColorChooserFrm.Designer.vb:2236 InnerPanel height (Dock Right: client CHV(1169)=970 less top padding 5 and SidePanel 45 = 920, nearest residue value); SigmaFrm.Designer.vb:360,371,2346 heights of the Fill-docked LeftContentPanel/RightContentPanel/Panel12 (set by docking); ControlLayoutBuilder2.vb:657 BuildRangeButton value2 (stored)
            Case 3446 : Return 783 ' decided: ColorChooserFrm.Designer.vb:2247 SidePanel width, Dock Bottom across FormBackPanel2 inside its left padding 5: 789 - 5 = 784, nearest residue 3
            Case 3447 : Return 816 ' decided: SigmaFrm.Designer.vb:338,349,2335 MainSplitter/TopBorderPanel/BottomBorderPanel height: CHV(3182)-28-45 = 821 for the Fill splitter; the two border panels are not docked, so the free value just below keeps them inside Panel1/Panel2 (AutoScroll) with no scroll bar
            Case 3448 : Return 684 ' decided: SigmaFrm.Designer.vb:767,974,1165,1410,1601,1832,2071 inner panels (Fill in a 1-px border in a page with padding 5): tab width CHV(1562)-12 = 678 (held) -> nearest free
            Case 3451 : Return 666 ' decided: SigmaFrm.Designer.vb:779..2084 heading-underline panels (Fill, padding 10, in CHV(3448)): 680-20 = 660 (held) -> nearest free, wider than the labels CHV(1986)+8; ControlLayoutBuilder2.vb:380 BuildRangeButton value2 (stored); TickmarksFrm2.vb:25 form height for panel modes other than 0 and 2 (under its 900 client height)
            Case 3452 : Return 500 ' decided: FormBuilder.vb:71 FormatCell value2, stored in the item's DataArray (+1); distinct
            Case 3453 : Return 366 ' decided: SigmaFrm.Designer.vb:1197 Cell24Option (AutoSize radio button at x 9) width, like its siblings Cell23Option CHV(1517)=271 and FirstRadioButton CHV(539)=332; inside the CHV(3451) heading
            Case 3459 : Return 2147483647 ' certain: MT19937 LOWER_MASK &H7FFFFFFF (PseudoRandom.vb:68,73)
            Case 3659 : Return 501 ' decided: FormBuilder.vb:102 BuildToolButtonIndex value1, stored in the item's DataArray (+1); distinct
            Case 3678 : Return 724 ' decided: ColorChooserFrm.Designer.vb:1826 ColorSwatch103.TabIndex, its only use; any value >= 0; distinct
            Case 3851 : Return 8560 ' decided: ToolbarBuilder.vb:38 Case label shared with CHV(678); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3960 : Return 370 ' decided: ExpiryStatus.FormatExpiryMessage Case CHV(3960)+0..6 (ExpiryStatus.vb:25-50); 370..376 stay clear of the literal arms 0,1,4,5,8..12, so Order 0 (never set) reaches Case 0
            Case 3977 : Return 8200 ' decided: LayoutFactory.vb:33 Select Case base, Case 0,8..15; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 4045 : Return 7154 ' decided: Tag of the browse button of a list row (PanelFrm.3.vb:1047, 1404; BuildSheet.vb:397 item number); read nowhere, distinct
            Case 4058 : Return 911 ' decided: OptionsFrm.2.designer.vb:1447 CancelButton.Left (anchored Bottom|Right) in FooterPanel (1021 wide at run time): 911..1011, 10 px right margin, 8 px after OK CHV(801)=803..903
            Case 4115 : Return 502 ' decided: FormBuilder.vb:95 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 4193 : Return 9020 ' decided: LayoutBuilder4.vb:548 section-9 code, must be > CHV(2673); no procedure pinned, above every procedure id
            Case 4281 : Return -1079 ' decided: MetaDisplay3DFrm.Designer.vb:623,692,762 Minimum of the three angle-row scroll bars, set after their Maximum CHV(125)=1080: the mirror of the spins' -CHV(125) range, one up for the residue; no code reads these bars; below LightScrollBar.Value CHV(4465) so that designer line does not throw
            Case 4291 : Return 891 ' decided: ChiSquareFrm.Designer.vb:296,426,447 width of SpreadBorderPanel (not docked, x 4) and the Bottom/Top-docked SpreadButtonPanel/SpreadFooterPanel = SpreadHeadingPanel's inner width: CHV(3254)=921 less 2 border, 20 fill padding, 4+4 margins (891 measured); ControlLayoutBuilder2.vb:116,370,632 ReportForm slot <= formcount CHV(3176)=900; LayoutBuilder4.vb:1004,1034,1065 section-4 Case labels stay unreached (891 routes to no section, like CHV(1521)=638), nothing real depends on them
            Case 4404 : Return 503 ' decided: FormBuilder.vb:545 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 4452 : Return 131160 ' decided: ShortcutKeys of the first context-menu item (SigmaFrm.Designer.vb:615 grid menu, OptionsFrm.2.designer.vb:1461,1497): Ctrl+X; a Ctrl+letter so ToolStripMenuItem accepts it
            Case 4453 : Return 131139 ' decided: ShortcutKeys of the second context-menu item (SigmaFrm.Designer.vb:622, OptionsFrm.2.designer.vb:1465,1501): Ctrl+C
            Case 4454 : Return 131158 ' decided: ShortcutKeys of the third context-menu item, after the separator (SigmaFrm.Designer.vb:634, OptionsFrm.2.designer.vb:1471,1507): Ctrl+V
            Case 4455 : Return 131140 ' decided: ShortcutKeys of the fourth context-menu item (SigmaFrm.Designer.vb:641, OptionsFrm.2.designer.vb:1475,1511): Ctrl+D
            Case 4456 : Return 131137 ' decided: ShortcutKeys of the fifth context-menu item (SigmaFrm.Designer.vb:648, OptionsFrm.2.designer.vb:1479,1515): Ctrl+A
            Case 4458 : Return 504 ' decided: FormBuilder.vb:89 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 4464 : Return 385 ' decided: MetaDisplay3DFrm.Designer.vb:290,331,554,851 TabIndex of MainTabControl, RotateLabel, ViewerCaption, ShadowTitleLabel (any >= 0); distinct
            Case 4465 : Return -5 ' decided: MetaDisplay3DFrm.Designer.vb:698 LightScrollBar.Value, set after Maximum CHV(125)=1080 and Minimum CHV(4281)=-1079, so it must lie in -1079..1080 (a ScrollBar throws otherwise); 0..331 are all held, so a small tilt below level beside the elevation spin's 30; no code reads the bar
            Case 4466 : Return 595 ' decided: MetaDisplay3DFrm.Designer.vb:1126 designer y of the bottom-docked ButtonBarPanel: client height CHV(1180)=643 - 45 = 598 rounded down to the residue; docking places it at 598 at run time
            Case 4477 : Return 1019 ' decided: OptionsFrm.2.designer.vb:1436 FooterPanel width (Dock Bottom, 1031 - 2 x 5 = 1021 at run time)
            Case 4526 : Return 0 ' decided: ChartStyler.vb:991 ToLinePattern, the pattern of its first case (line type ConstantHashValue(1)) and of Case Else: LinePattern.Solid, number 0 of the library's enum (an enum number, so not distinct)
            Case 4531 : Return 7300 ' decided: ChartStyler.vb:1016-1023 ToPointShape, the first code of the program's symbol-shape enum (Enums._SymbolShapes); its cases use base, base+2, base+4, base+5, so 7300..7305 are kept clear of other values; distinct (above the 71xx tags, below the 8000..9020 screen blocks)
            Case 4534 : Return 1307 ' decided: WmwPowerCalculator.vb:385 SAPType for 'N1 by set, N2 by set', which the Case at :206-207 handles only as CHV(3143)+1, so the unsettled CHV(3143) must be 1306; OptionsFrm.2.designer.vb:502 Label302.TabIndex
            Case 4535 : Return 8680 ' decided: ToolbarBuilder.2.vb:356 Case label shared with CHV(984); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 4551 : Return 8580 ' decided: ToolbarBuilder.vb:290 Case label shared with CHV(678)+2; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 4556 : Return 505 ' decided: FormBuilder.vb:95 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 4562 : Return 755 ' decided: OptionsFrm.2.designer.vb:255 OptionsTabs height (Dock Fill: BlueBorderPanel 779 - 2 - 2 x 10 = 757 at run time)
            Case 4563 : Return 506 ' decided: FormBuilder.vb:154 LayoutGridB style number, stored as PlotSubType of each laid-out item; distinct
            Case 4670 : Return 3000 ' decided: first size of Table2Entries; ReDim Preserve to the loaded count follows
            Case 4672 : Return -986896 ' decided: back colour of a disabled row control, Color.FromArgb(CHV(4672)) (PanelFrm.3.vb:60 and 14 more); an opaque ARGB (alpha FF) is needed or the box turns transparent; &HFFF0F0F0 = the Windows Control grey
            Case 4677 : Return 995 ' decided: OptionsFrm.2.designer.vb:880,890,924,934 Maximum of the AutoSaveInterval/MaxHistory/Opacity/FontSize spin boxes (Minimum 1, Value CHV(149)=100, Increment CHV(4)=10)
            Case 4715 : Return -227 ' certain: MT19937 second pass partner offset M-N (PseudoRandom.vb:74)
            Case 4716 : Return -1658038656 ' certain: MT19937 tempering mask b &H9D2C5680 (PseudoRandom.vb:87)
            Case 4717 : Return -272236544 ' certain: MT19937 tempering mask c &HEFC60000 (PseudoRandom.vb:88)
            Case 4721 : Return 2000 ' decided: GlobalState.ItemCapacity, sizes ReportItems only
            Case 4762 : Return 1159 ' decided: OptionsFrm.2.designer.vb:218,1527 client/FormBackPanel width: 5 + BlueBorderPanel CHV(3182)=894 (not docked; holds the tabs around the 713-wide headings) + ButtonPanel 5 + FooterBorderPanel CHV(353)=250 (both docked Right) + 5; FormLayoutBuilder2.vb:595 BuildRangeButton value1, stored in the item's DataArray
            Case 4763 : Return 10001 ' decided: ApproximationMath.5.vb:244 maxIterations of the noncentral beta series; OptionsFrm.2.designer.vb:760 SpinBox032.Maximum (>= Value CHV(29)=1001)
            Case 4764 : Return 100001 ' decided: OptionsFrm.2.designer.vb:803 RetryCountSpinBox.Maximum (>= Value CHV(3279)=10007, Minimum CHV(149)=100)
            Case 4839 : Return 7155 ' decided: Tag of the button at the right end of a row's box (PanelFrm.3.vb:753); read nowhere, distinct
            Case 4962 : Return 507 ' decided: FormBuilder.vb:833 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 4963 : Return 508 ' decided: FormBuilder.vb:788 FormatCellRange value2, stored in the item's DataArray; distinct
            Case 4964 : Return 509 ' decided: FormBuilder.vb:736 LayoutPanel style number, stored as PlotSubType of each laid-out item; distinct
            Case 4970 : Return 510 ' decided: FormBuilder.vb:460 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 4994 : Return 511 ' decided: FormBuilder.vb:718 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5032 : Return 512 ' decided: FormBuilder.vb:1019 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 5046 : Return 513 ' decided: FormBuilder.vb:84 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5047 : Return 514 ' decided: FormBuilder.vb:85 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5048 : Return 515 ' decided: FormBuilder.vb:87 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5049 : Return 516 ' decided: FormBuilder.vb:89 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5050 : Return 517 ' decided: FormBuilder.vb:383 FormatCellWithValue value2, stored in the item's DataArray (+1); distinct
            Case 5051 : Return 518 ' decided: FormBuilder.vb:386 BuildRangeButton value2, stored in the item's DataArray (+1); distinct
            Case 5052 : Return 519 ' decided: FormBuilder.vb:203 BuildSpacedButtonSimple value1, stored in the item's DataArray; distinct
            Case 5053 : Return 520 ' decided: FormBuilder.vb:205 BuildRangeButton value2, stored in the item's DataArray (+1); distinct
            Case 5054 : Return 521 ' decided: FormBuilder.vb:334 LayoutGridC style number, stored as PlotSubType of each laid-out item; distinct
            Case 5055 : Return 522 ' decided: FormBuilder.vb:624 BuildSpacedButtonSimple value1, stored in the item's DataArray; distinct
            Case 5056 : Return 523 ' decided: FormBuilder.vb:674 LayoutPanelA style number, stored as PlotSubType of each laid-out item; distinct
            Case 5057 : Return 524 ' decided: FormBuilder.vb:788 FormatCellRange value3, stored in the item's DataArray; distinct
            Case 5058 : Return 525 ' decided: FormBuilder.vb:894 FormatCellRange value2, stored in the item's DataArray; distinct
            Case 5059 : Return 526 ' decided: FormBuilder.vb:894 FormatCellRange value3, stored in the item's DataArray; distinct
            Case 5060 : Return 527 ' decided: FormBuilder.vb:896 FormatCellRange value2, stored in the item's DataArray; distinct
            Case 5061 : Return 528 ' decided: FormBuilder.vb:896 FormatCellRange value3, stored in the item's DataArray; distinct
            Case 5062 : Return 529 ' decided: FormBuilder.vb:898 FormatCellRange value2, stored in the item's DataArray; distinct
            Case 5063 : Return 530 ' decided: FormBuilder.vb:898 FormatCellRange value3, stored in the item's DataArray; distinct
            Case 5064 : Return 531 ' decided: FormBuilder.vb:906 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 5065 : Return 532 ' decided: FormBuilder.vb:906 BuildTypedButtonHeight value3, stored in the item's DataArray; distinct
            Case 5066 : Return 533 ' decided: FormBuilder.vb:921 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 5067 : Return 534 ' decided: FormBuilder.vb:922 BuildTypedButtonLabel value2, stored in the item's DataArray; distinct
            Case 5068 : Return 535 ' decided: FormBuilder.vb:923 BuildTypedButtonLabel value2, stored in the item's DataArray; distinct
            Case 5069 : Return 536 ' decided: FormBuilder.vb:924 BuildTypedButtonLabel value2, stored in the item's DataArray; distinct
            Case 5070 : Return 537 ' decided: FormBuilder.vb:925 BuildTypedButtonLabel value2, stored in the item's DataArray; distinct
            Case 5071 : Return 538 ' decided: FormBuilder.vb:933 BuildTypedButtonLabel value2, stored in the item's DataArray; distinct
            Case 5072 : Return 539 ' decided: FormBuilder.vb:968 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5073 : Return 540 ' decided: FormBuilder.vb:982 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 5074 : Return 541 ' decided: FormBuilder.vb:983 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5075 : Return 542 ' decided: FormBuilder.vb:1003 BuildTypedButtonBasic value2, stored in the item's DataArray; distinct
            Case 5076 : Return 543 ' decided: FormBuilder.vb:1004 BuildTypedButtonBasic value2, stored in the item's DataArray (+1); distinct
            Case 5077 : Return 544 ' decided: FormBuilder.vb:1007 BuildTypedButtonBasic value2, stored in the item's DataArray; distinct
            Case 5078 : Return 545 ' decided: FormBuilder.vb:1009 BuildTypedButtonBasic value2, stored in the item's DataArray; distinct
            Case 5079 : Return 546 ' decided: FormBuilder.vb:1021 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 5080 : Return 547 ' decided: FormBuilder.vb:1023 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 5081 : Return 548 ' decided: FormBuilder.vb:1024 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 5082 : Return 549 ' decided: FormBuilder.vb:1025 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 5083 : Return 550 ' decided: FormBuilder.vb:1027 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 5084 : Return 551 ' decided: FormBuilder.vb:1028 per-variant number in tofdbuggin, passed on as an item number; only stored, distinct
            Case 5085 : Return 552 ' decided: FormBuilder.vb:1034 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 5086 : Return 553 ' decided: FormBuilder.vb:1041 BuildTypedButtonLabel value2, stored in the item's DataArray; distinct
            Case 5087 : Return 554 ' decided: FormBuilder.vb:1085 LayoutPanel style number, stored as PlotSubType of each laid-out item; distinct
            Case 5088 : Return 555 ' decided: FormBuilder.vb:1087 LayoutPanel style number, stored as PlotSubType of each laid-out item; distinct
            Case 5089 : Return 556 ' decided: FormBuilder.vb:1089 LayoutPanel style number, stored as PlotSubType of each laid-out item; distinct
            Case 5090 : Return 557 ' decided: FormBuilder.vb:458 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5091 : Return 558 ' decided: FormBuilder.vb:461 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5092 : Return 559 ' decided: FormBuilder.vb:532 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5093 : Return 560 ' decided: FormBuilder.vb:533 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5094 : Return 561 ' decided: FormBuilder.vb:542 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 5095 : Return 562 ' decided: FormBuilder.vb:547 BuildRangeButton value2, stored in the item's DataArray; distinct
        End Select
        Throw NotHeld(caller, index)
    End Function

    ''' <summary>
    ''' Index 9 is the "no value" mark. The other values come from the published numerical
    ''' routines the math code follows (normal, bivariate normal, log-gamma, AS 111).
    ''' </summary>
    Friend Function DoubleEntry(ByVal caller As String, ByVal index As Integer) As Double
        Select Case index
            Case 0 : Return 1.0 ' certain: complement 1-p everywhere; increments (KTP += CKV(0)); log-binomial Log(FN-S0+...
            Case 5 : Return 0.0 ' certain: initial sums, sign tests, LogGamma(0); bounds p<=0
            Case 8 : Return 2.0 ' certain: alpha/2, exp(-x/2*x) normal density, LogGamma a=2 -> 0
            Case 9 : Return -999999999.0 ' no-value sentinel: only compared with = / <>; distinct from every value below
            Case 10 : Return 100.0 ' high: PercentN1 = N1/N*CKV(10)
            Case 11 : Return 0.5 ' certain: AS111 q=p-0.5; t-dist incomplete beta b=1/2; (x-0.5)log x in Stirling; LogGamma
            Case 20 : Return 10.0 ' high: lower = Pow(CKV(20), -exponent) (tail in decades); ALG462 CON/10 loop
            Case 41 : Return 1E-15 ' high: ALG462: CON = TWOPI*1E-15/2 when IDIG = 15 (IDIG = CHV(67) = 15, machine-forced)
            Case 49 : Return -1.0 ' high: ALG462 SGN = -1.0; DoubleConstant(49) SignTemp
            Case 50 : Return 4.0 ' certain: ALG462 B = 4*GH*GK; LogGamma a=CKV(50) -> log2+log3 (Gamma(4)=6)
            Case 51 : Return 3.0 ' certain: LogGamma a=CKV(51) -> log 2 (Gamma(3)=2); inverse-normal Taylor step (2x^2+1)s/3
            Case 137 : Return 7.0 ' high: LogGamma raises x past it before the Stirling series (NumericHelpers.vb:389, the usual x<7 shift); next in the ascending band 1,2,3,4,5,CKV(14),CKV(137) of ComputeMaxWidth (ArgumentPacker.7.vb:288-307)
            Case 154 : Return 5.0 ' certain: LogGamma a=CKV(154) -> log2+log3+log4 (Gamma(5)=24)
            Case 185 : Return 30.0 ' decided: ChartStyler.vb:1606 default 3D elevation, the starting value of the 3-D settings window's ElevationSpin (MetaDisplay3DFrm.Designer.vb:733, CHV(107) = 30)
            Case 219 : Return 300.0 ' decided: Exp guard below 709.78 (LimitCalculator.vb:353, PanelSolver.vb:60) keeps Exp finite; SaveSlicesFrm.vb:249 brightness cut near the middle of R+G+B/3 (0..595)
            Case 267 : Return 0.25 ' high: ALG462 B = ATAN(R/SQR)/TWOPI + 0.25
            Case 269 : Return 6.283185307179586 ' certain: twoPi in bivariate normal; density /Sqrt(CKV(269)) in A&S 26.2.17
            Case 325 : Return 10.0 ' decided: ChartStyler.vb:684 legend mark size, in pixels (ToPoints); also ApproximationMath.6.vb:1034 in a branch its own comment says is never reached
            Case 326 : Return 72.0 ' high: ChartStyler.vb:1037 ToPoints = a * CKV(326) / CKV(327) tags the result as points; its inputs are pixel sizes (legend 149 x 451, margins 4 added to measured widths: ChartModel.vb:2991-3008, LegendRenderer.vb:245), so points per inch
            Case 327 : Return 96.0 ' high: ChartStyler.vb:1037 ToPoints divisor, pixels per inch of the screen (see CKV(326))
            Case 328 : Return -40.0 ' decided: ChartStyler.vb:1605 default 3D rotation, the starting value of the 3-D settings window's RotationSpin (MetaDisplay3DFrm.Designer.vb:640, -CHV(147) = -40)
            Case 329 : Return 0.0 ' decided: ChartStyler.vb:1609 default PerspectiveAngle, only saved and cloned, read nowhere
            Case 639 : Return 0.0 ' decided: GlobalState.ajte, set in ExpiryStatus.InitializeTables and read nowhere
            Case 643 : Return 0.9189385332046727 ' certain: Stirling series: 0.5*ln(2*pi)
            Case 644 : Return -0.029550653594771242 ' high: Stirling series coefficient B2k/(2k(2k-1)) = -3617/122400
            Case 645 : Return 0.00641025641025641 ' high: Stirling series coefficient B2k/(2k(2k-1)) = 1/156
            Case 646 : Return -0.0019175269175269176 ' high: Stirling series coefficient B2k/(2k(2k-1)) = -691/360360
            Case 647 : Return 0.0008417508417508417 ' high: Stirling series coefficient B2k/(2k(2k-1)) = 1/1188
            Case 648 : Return -0.0005952380952380953 ' high: Stirling series coefficient B2k/(2k(2k-1)) = -1/1680
            Case 649 : Return 0.0007936507936507937 ' high: Stirling series coefficient B2k/(2k(2k-1)) = 1/1260
            Case 650 : Return -0.002777777777777778 ' high: Stirling series coefficient B2k/(2k(2k-1)) = -1/360
            Case 651 : Return 0.08333333333333333 ' high: Stirling series coefficient B2k/(2k(2k-1)) = 1/12
            Case 652 : Return 1.5707963267948966 ' high: Atan2Safe b=0, a>0
            Case 653 : Return -1.5707963267948966 ' high: Atan2Safe b=0, a<0
            Case 681 : Return 0.0 ' decided: GlobalState.DefaultDoubleValue, read nowhere
            Case 684 : Return 24.0 ' certain: ProbabilityFunctions2.vb:1109-1110 Node = I Mod 24 + 1, Col = (I+1-Node)/CKV(684)+1 walks the 24x24 node grid (Col 1..24); also the least box height of a panel row (PanelFrm.3.vb:51)
            Case 1180 : Return 0.3989422804014327 ' certain: standard normal density GaussianKernel
            Case 1181 : Return 0.7071067811865475 ' high: Phi(x) = (1+erf(x/sqrt(2)))/2 via ComputeMirroredValue(x*CKV(1181))
            Case 1182 : Return 0.2316419 ' high: A&S 26.2.17 p
            Case 1183 : Return 0.31938153 ' high: A&S 26.2.17 b1 (sign in code)
            Case 1184 : Return 0.356563782 ' high: A&S 26.2.17 b2 (sign in code)
            Case 1185 : Return 1.781477937 ' high: A&S 26.2.17 b3 (sign in code)
            Case 1186 : Return 1.821255978 ' high: A&S 26.2.17 b4 (sign in code)
            Case 1187 : Return 1.330274429 ' high: A&S 26.2.17 b5 (sign in code)
            Case 1213 : Return 2.50662823884 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND a0
            Case 1214 : Return -18.61500062529 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND a1
            Case 1215 : Return 41.39119773534 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND a2
            Case 1216 : Return -25.44106049637 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND a3
            Case 1217 : Return -8.4735109309 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND b1
            Case 1218 : Return 23.08336743743 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND b2
            Case 1219 : Return -21.06224101826 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND b3
            Case 1220 : Return 3.13082909833 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND b4
            Case 1221 : Return -2.78718931138 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND c0
            Case 1222 : Return -2.29796479134 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND c1
            Case 1223 : Return 4.85014127135 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND c2
            Case 1224 : Return 2.32121276858 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND c3
            Case 1225 : Return 3.54388924762 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND d1
            Case 1226 : Return 1.63706781897 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND d2
            Case 1227 : Return 0.42 ' AS 111 (Beasley-Springer 1977, inverse normal to 1E-7, checked) PPND split
            Case 6 : Return 50.0 ' certain: AllocationSolver.vb:122-136 N=1 all in group 1 when PercentIn >= it, N=2 one each gives Percent1 = it (50 %); also the 7th lightness column of ColorChooserFrm.3.vb:158 palette
            Case 14 : Return 6.0 ' certain: ColorConverter.vb:48,55 HueToChannel HSL segments hue*6 < 1 (rising ramp) and (2/3 - hue)*6 (falling ramp)
            Case 270 : Return 255.0 ' certain: colour channel scale: ColorConverter.vb:18-20,63 HSL arguments and channels divided/multiplied by it, clamp at CHV(953)=255; alpha = 255 - transparency*CKV(271) (ButtonImages.vb:95, ChartRenderer.vb:102); full saturation / white lightness in ColorChooserFrm.3.vb:158,252
            Case 636 : Return 1.0 / 3.0 ' certain: ColorConverter.vb:30,32 red/blue hue offset +-1/3 of a turn; PassCalculator.vb:499 cubic-root trig angle (1/3)(.. + ArcCos)
            Case 637 : Return 2.0 / 3.0 ' certain: ColorConverter.vb:55 HueToChannel falling ramp ends at hue 2/3 (hue*3 < 2 test, CKV(51)=3, CKV(8)=2)
            Case 170 : Return 28.0 ' decided: hue of ColorChooserFrm.3.vb palette row 2 (rows 1..9 = hue CKV(5)=0 and these), nine hues evenly spaced round(k*255/9) on the 0..255 scale of CKV(270); also ChartSerializer.9.vb:249-270 base colours
            Case 370 : Return 57.0 ' decided: hue of ColorChooserFrm.3.vb palette row 3 (rows 1..9 = hue CKV(5)=0 and these), nine hues evenly spaced round(k*255/9) on the 0..255 scale of CKV(270); also ChartSerializer.9.vb:249-270 base colours
            Case 172 : Return 85.0 ' decided: hue of ColorChooserFrm.3.vb palette row 4 (rows 1..9 = hue CKV(5)=0 and these), nine hues evenly spaced round(k*255/9) on the 0..255 scale of CKV(270); also ChartSerializer.9.vb:249-270 base colours
            Case 371 : Return 113.0 ' decided: hue of ColorChooserFrm.3.vb palette row 5 (rows 1..9 = hue CKV(5)=0 and these), nine hues evenly spaced round(k*255/9) on the 0..255 scale of CKV(270); also ChartSerializer.9.vb:249-270 base colours
            Case 372 : Return 142.0 ' decided: hue of ColorChooserFrm.3.vb palette row 6 (rows 1..9 = hue CKV(5)=0 and these), nine hues evenly spaced round(k*255/9) on the 0..255 scale of CKV(270); also ChartSerializer.9.vb:249-270 base colours
            Case 373 : Return 170.0 ' decided: hue of ColorChooserFrm.3.vb palette row 7 (rows 1..9 = hue CKV(5)=0 and these), nine hues evenly spaced round(k*255/9) on the 0..255 scale of CKV(270); also ChartSerializer.9.vb:249-270 base colours
            Case 374 : Return 198.0 ' decided: hue of ColorChooserFrm.3.vb palette row 8 (rows 1..9 = hue CKV(5)=0 and these), nine hues evenly spaced round(k*255/9) on the 0..255 scale of CKV(270); also ChartSerializer.9.vb:249-270 base colours
            Case 375 : Return 227.0 ' decided: hue of ColorChooserFrm.3.vb palette row 9 (rows 1..9 = hue CKV(5)=0 and these), nine hues evenly spaced round(k*255/9) on the 0..255 scale of CKV(270); also ChartSerializer.9.vb:249-270 base colours
            Case 363 : Return 224.0 ' decided: lightness column of the ColorChooserFrm.3.vb:158-233 hue rows (columns 363..368, CKV(6)=50, 369), descending from light to dark around the fixed 7th column 50 on the 0..255 scale
            Case 364 : Return 200.0 ' decided: lightness column of the ColorChooserFrm.3.vb:158-233 hue rows (columns 363..368, CKV(6)=50, 369), descending from light to dark around the fixed 7th column 50 on the 0..255 scale
            Case 365 : Return 176.0 ' decided: lightness column of the ColorChooserFrm.3.vb:158-233 hue rows (columns 363..368, CKV(6)=50, 369), descending from light to dark around the fixed 7th column 50 on the 0..255 scale
            Case 366 : Return 152.0 ' decided: lightness column of the ColorChooserFrm.3.vb:158-233 hue rows (columns 363..368, CKV(6)=50, 369), descending from light to dark around the fixed 7th column 50 on the 0..255 scale
            Case 367 : Return 128.0 ' decided: lightness column of the ColorChooserFrm.3.vb:158-233 hue rows (columns 363..368, CKV(6)=50, 369), descending from light to dark around the fixed 7th column 50 on the 0..255 scale
            Case 368 : Return 96.0 ' decided: lightness column of the ColorChooserFrm.3.vb:158-233 hue rows (columns 363..368, CKV(6)=50, 369), descending from light to dark around the fixed 7th column 50 on the 0..255 scale
            Case 369 : Return 25.0 ' decided: lightness column of the ColorChooserFrm.3.vb:158-233 hue rows (columns 363..368, CKV(6)=50, 369), descending from light to dark around the fixed 7th column 50 on the 0..255 scale
            Case 376 : Return 238.0 ' decided: grey 2 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 377 : Return 221.0 ' decided: grey 3 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 378 : Return 204.0 ' decided: grey 4 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 379 : Return 187.0 ' decided: grey 5 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 173 : Return 170.0 ' decided: grey 6 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 380 : Return 153.0 ' decided: grey 7 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 381 : Return 136.0 ' decided: grey 8 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 382 : Return 119.0 ' decided: grey 9 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 383 : Return 102.0 ' decided: grey 10 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 384 : Return 85.0 ' decided: grey 11 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 385 : Return 68.0 ' decided: grey 12 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 386 : Return 51.0 ' decided: grey 13 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 387 : Return 34.0 ' decided: grey 14 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
            Case 388 : Return 17.0 ' decided: grey 15 of 16 in ColorChooserFrm.3.vb:252-268 (rows 10-11, saturation 0, lightness from CKV(270)=255 down to CKV(5)=0 in even steps of 17)
        End Select
        Throw NotHeld(caller, index)
    End Function

    Friend Function SingleEntry(ByVal caller As String, ByVal index As Integer) As Single
        Select Case index
            Case 0 : Return 1.0F ' FillColorFrm.3.vb:37 upper clamp of a 2-decimal position whose lower clamp is index 15; pen width ColorChooserFrm.7.vb:160
            Case 3 : Return 2.0F ' certain: diameter = symbol.Radius * S(3) (ButtonImages.7.vb:207,223); centring k - xj1/S(3) (ChartRenderer.10.vb:311,326); smallest of the arrow-width series S(3) < S(20) < S(29) (Module13.vb Case 11..13, 22..24)
            Case 6 : Return 9.0F ' decided: font size: PASSFrm.2.designer.vb MainMenu/ContextMenu (menu text), AxisExtendFrm.Designer.vb labels, BorderBoxFrm(2) button text (AxisExtendFrm2 writes the same index as 6.0!); also a pen-cap length in ChartRenderer.2.vb/Module13.vb case 28
            Case 9 : Return 100.0F ' ChartRenderer.3.vb:117 centre given in percent / atpj(9); OptionsFrm.2.designer.vb:1179 SizeType.Percent; OptionsFrm.2.vb:175 scale shown in percent
            Case 15 : Return 0.0F ' RichTextFormatter.vb:127 fontSize <> FloatConstant(15) means "no size"; FillColorFrm.3.vb:35 lower clamp
            Case 20 : Return 3.0F ' decided: arrow-cap width between S(3)=2 and S(29) (Module13.vb Case 11..13, 22..24); selected-swatch pen, thicker than the plain 1-pixel pen (ColorChooserFrm.5.vb:86, .7.vb:164); RichTextFormatter small-font style 3 is picked by no caller
            Case 21 : Return 9.75F ' decided: font size: PASSFrm.2.designer.vb StatusLabel (bold search caption, label height CHV(68)=17)
            Case 23 : Return 9.0F ' decided: context-menu fonts (SigmaFrm.Designer.vb:605, OptionsFrm.2.designer.vb:1454,1490), bold section labels, SaveSlicesFrm small slice-number font: the 9 pt menu size
            Case 25 : Return 9.0F ' decided: font size: PASSFrm.2.designer.vb OrangeActionButton/SecondaryButton (notice bar buttons); also a pen-cap length in ChartRenderer.2.vb/Module13.vb case 29
            Case 29 : Return 4.0F ' decided: next arrow-cap width after S(20)=3 (Module13.vb Case 13, 24); selected-swatch pen ColorChooserFrm.5.vb:44; padding added to a measured text width SpreadsheetNative.vb:226
            Case 33 : Return 9.75F ' decided: font size: PASSFrm.2.designer.vb LabelTwentyEight (licence notice text in the header)
            Case 41 : Return 2.0F ' decided: GlobalState.DefaultSingleValue (read nowhere); pen cap width in ChartRenderer.2.vb:100
            Case 56 : Return 9.0F ' decided: font size: PASSFrm.2.designer.vb LabelOne..LabelTwentySix (underlined link labels, height 16); also a pen-cap length in ChartRenderer.2.vb/Module13.vb cases 35/40
            Case 73 : Return 2.5F ' decided: ChartStyler.vb:442 point-series size of a default symbol (PcntSize = S(9)), in percent of the chart; the series' own default size (stubs/Nevron/Chart.vb:196)
            Case 85 : Return 9.0F ' decided: font size: PASSFrm.2.designer.vb toolbar and command buttons (Reset, Refresh, Favorites, Recent, ButtonOne/Two, Current, Action, OK), ContentPanel
            Case 92 : Return 8.25F ' decided: font size: PASSFrm.2.designer.vb LabelFont of FavoritesButton/RecentButton/CurrentButton (the button's small caption)
            Case 97 : Return 10.0F ' decided: RichTextFormatter.vb:7 title font size (bold), above the normal size S(21)=8 pt
            Case 106 : Return 9.75F ' decided: OptionsFrm.2.designer.vb:829,837 notes/interval label font; a plain designer size next to S(23)=9
            Case 113 : Return 9.75F ' decided: font size: PASSFrm.2.designer.vb ProcedureTree and the Help/Previous/Next and Open/Save/Apply buttons
            Case 114 : Return 12.0F ' decided: font size: PASSFrm.2.designer.vb bold titles (TitleLabel, MessageLabel, LabelTwentySeven, StatusLabel2; label height CHV(41)=21)
        End Select
        Throw NotHeld(caller, index)
    End Function

    Private Function NotHeld(ByVal caller As String, ByVal index As Integer) As KeyNotFoundException
        Return New KeyNotFoundException(caller & "(" & index.ToString() & "): no value is held for this index.")
    End Function

End Module
