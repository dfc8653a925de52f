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
            Case 43 : Return 312 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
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
            Case 63 : Return 8020 ' decided: FormLayoutModule.vb:25 Select Case base, Case 0,5..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 64 : Return 18 ' machine: Block15.vb:298 LogRankPowerCalculator2.vb:260 (+4)
            Case 65 : Return 20 ' machine: ExactTrendTest.vb:268 ExactTrendTest.vb:475 (+7)
            Case 66 : Return 26 ' machine: AlternateShapeCalculator.vb:285 ChartSerializer.10.vb:126 (+7)
            Case 67 : Return 15 ' machine: ApproximationMath.6.vb:1088 Block15.vb:370 (+12)
            Case 68 : Return 17 ' machine: ButtonSetLoader.12.vb:317 CoxRegSolveFor.vb:300 (+4)
            Case 71 : Return 330 ' AssetBuilder: .aqzh, the top slot (F19, last write): 331 slots = 182 generated + 149 listed in BuildTileMap
            Case 72 : Return 331 ' decided (moved from 90, which CHV(98) holds: AssetBuilder slot 90): sizes GlobalState.ajtg (the AssetBuilder palette), title slot in layout arrays; 0..330 are taken, so the lowest free value
            Case 76 : Return 101 ' AssetBuilder shade-4 list: F13 = 98+3; colour (126,101,0) between (128,128,0) and (128,64,0) in the 128 hue wheel
            Case 77 : Return 316 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 2, placed after the fixed colours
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
            Case 106 : Return 300 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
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
            Case 127 : Return 646 ' decided: AxisExtendFrm.Designer.vb:649 arrow head y, below the row CHV(1533)
            Case 128 : Return 678 ' decided: AxisExtendFrm.Designer.vb:775 arrow head x right of CHV(1539)
            Case 135 : Return 119 ' machine: clsCrsStudyMethods.vb:96
            Case 136 : Return 299 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 137 : Return 120 ' machine: SampleSizeMath.vb:436
            Case 138 : Return 121 ' machine: CrMatchPairSolver.vb:287
            Case 140 : Return 706 ' decided: BorderBoxFrm.Designer.vb:203,217 ScrollHostPanel/ScrollContentPanel width; must be above the section width CHV(814) plus x=10
            Case 141 : Return 80 ' array fill: ColorChooserFrm.3.vb:139 ColorChooserFrm.3.vb:259
            Case 146 : Return 65 ' array fill: ColorChooserFrm.3.vb:120 ColorChooserFrm.3.vb:242
            Case 147 : Return 40 ' array fill: ColorChooserFrm.3.vb:79 ColorChooserFrm.3.vb:209
            Case 148 : Return 220 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 10 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 149 : Return 100 ' machine: ExtraPowerCalc.vb:393
            Case 152 : Return 323 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 9, placed after the fixed colours
            Case 155 : Return 402 ' decided: FormBuilder.vb:862 BuildLabelSpin value1, stored in the item's DataArray (+1); distinct
            Case 156 : Return 256 ' decided: AssetBuilder F3 grey, shade 1, placed in write order after white 255
            Case 157 : Return 8420 ' decided: ReportLayoutBuilder.vb:23 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 158 : Return 200 ' AssetBuilder F23 shade 4 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 159 : Return 272 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 160 : Return 270 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 161 : Return 403 ' decided: FormBuilder.vb:862 BuildLabelSpin value2, stored in the item's DataArray; distinct
            Case 164 : Return 88 ' array fill: ColorChooserFrm.3.vb:151 ColorChooserFrm.3.vb:269
            Case 165 : Return 8000 ' decided: FormDefinitions.vb:24 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 166 : Return 89 ' array fill: ColorChooserFrm.3.vb:19(bound) ColorChooserFrm.3.vb:155(bound)
            Case 169 : Return 245 ' machine: clsCrsStudyMethods.vb:96
            Case 170 : Return 57 ' array fill: ColorChooserFrm.3.vb:108 ColorChooserFrm.3.vb:232
            Case 173 : Return 115 ' machine: CrMatchPairSolver.vb:448
            Case 174 : Return 404 ' decided: FormBuilder.vb:84 BuildRangeButton value1, stored in the item's DataArray (+6); distinct
            Case 175 : Return 405 ' decided: FormBuilder.vb:526 BuildRangeButton value2, stored in the item's DataArray (+2); distinct
            Case 176 : Return 406 ' decided: FormBuilder.vb:453 BuildRangeButton value2, stored in the item's DataArray (+3); distinct
            Case 177 : Return 222 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 12 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255; colour (255,191,222)
            Case 178 : Return 407 ' decided: FormBuilder.vb:760 BuildRangeButton value1, stored in the item's DataArray (+5); distinct
            Case 180 : Return 307 ' AssetBuilder fixed colour slot (write order after white 255), reordered: FormBuilder.vb:543 writes colinfo(CHV(180)) in the CHV(953) branch whose colcount and top slot is CHV(274) (FormBuilder.vb:517), so CHV(180) < CHV(274); was 310 (id 255 threw IndexOutOfRange)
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
            Case 253 : Return 351 ' decided: FormBuilder CHV(527) branch colcount (FormBuilder.vb:212) and its top slot (FormatDefault, :287), as colcount is the top slot in the other branches; >= every slot of the branch (max 350)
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
            Case 287 : Return 304 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 290 : Return 286 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 291 : Return 288 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 292 : Return 287 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 293 : Return 290 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 294 : Return 298 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 295 : Return 301 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 296 : Return 306 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 297 : Return 303 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 298 : Return 305 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 299 : Return 308 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 300 : Return 297 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 301 : Return 313 ' AssetBuilder fixed colour slot (write order after white 255), swapped with CHV(750): FormBuilder.vb:625,775 write colinfo(CHV(301)) in the CHV(294) branch whose colcount and top slot is CHV(750) (FormBuilder.vb:606), so CHV(301) < CHV(750); was 314 (id 298 threw IndexOutOfRange); still inside CHV(2226) To CHV(750)
            Case 303 : Return 125 ' AssetBuilder shade-14 list: F14 blue = 112+13, end of F14 range
            Case 304 : Return 295 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 305 : Return 415 ' decided: FormBuilder.vb:115 BuildLabelTextBasic value2, stored in the item's DataArray; distinct
            Case 306 : Return 240 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 1 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 307 : Return 302 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 309 : Return 140 ' machine: PowerAnalysisHelpers.vb:804 PowerCalculations14.vb:201 (+4)
            Case 316 : Return 221 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 11 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 328 : Return 122 ' machine: MenuBuilder.vb:14
            Case 329 : Return 123 ' machine: SampleSizeMath.vb:712 clsCrsStudyMethods.vb:726
            Case 330 : Return 416 ' decided: FormBuilder.vb:257 BuildRangeButton value1, stored in the item's DataArray (+5); distinct
            Case 332 : Return 8600 ' decided: ToolbarBuilder.vb:1054 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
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
            Case 451 : Return 8460 ' decided: SheetRowBuilder.vb:16 Select Case base, Case 0..7; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 454 : Return 450 ' decided: FormBuilder.vb:1142 LayoutColumns left edge of the second button column (sibling CHV(264) = 325); also FormLayoutBuilder2 fieldCount
            Case 458 : Return 27 ' machine: ChartSerializer.4.vb:278 ChartSerializer.4.vb:291 (+9)
            Case 463 : Return 418 ' decided: FormBuilder.vb:968 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 465 : Return 419 ' decided: FormBuilder.vb:976 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 467 : Return 420 ' decided: FormBuilder.vb:972 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 471 : Return 421 ' decided: FormBuilder.vb:460 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 472 : Return 145 ' machine: DetailSolver.vb:305 PowerCalculator19.vb:211
            Case 476 : Return 260 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 499 : Return 106 ' machine: ExtraPowerCalc.vb:124 ExtraPowerCalc.vb:459
            Case 503 : Return 246 ' machine: CrMatchPairSolver.vb:301 clsCrsStudyMethods.vb:564 (+1)
            Case 505 : Return 141 ' machine: AucPowerCalc.vb:234 DetailSolver.vb:347 (+3)
            Case 507 : Return 235 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order; colour 235 gives the shade-15 pastels (255,255,235),(235,255,235)
            Case 518 : Return 311 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 519 : Return 329 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 15, placed after the fixed colours
            Case 521 : Return 322 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 8, placed after the fixed colours
            Case 522 : Return 328 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 14, placed after the fixed colours
            Case 523 : Return 139 ' machine: AucPowerCalc.vb:11
            Case 524 : Return 97 ' AssetBuilder shade-14 list: F12 = 84+13, end of F12 range
            Case 525 : Return 149 ' machine: PowerAnalysisHelpers.vb:222 PowerCalculations14.vb:91 (+3)
            Case 526 : Return 168 ' machine: PanelSolver3.vb:307 PowerProp2CalcB.vb:83
            Case 527 : Return 169 ' machine: PanelSolver3.vb:79 PlugIns_Air.vb:74 (+5)
            Case 529 : Return 697 ' decided: AxisExtendFrm.Designer.vb:1063,1103 DiagramLine44/49.X2; BorderBoxFrm.Designer.vb:684 ExtraOptionsPanel width
            Case 538 : Return 321 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:420); must lie within 0..colcount = CHV(253) and be distinct
            Case 539 : Return 332 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:356); must lie within 0..colcount = CHV(253) and be distinct
            Case 540 : Return 333 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:421); must lie within 0..colcount = CHV(253) and be distinct
            Case 541 : Return 1000 ' decided: iteration cap in ApproximationMath, preset Table7/Table15 size in ResourceBootstrap
            Case 552 : Return 8320 ' decided: ToolbarLayoutBuilder2.vb:49 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 558 : Return 334 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:257); must lie within 0..colcount = CHV(253) and be distinct
            Case 559 : Return 683 ' decided: AxisExtendFrm.Designer.vb:900.. frame line x/y (DiagramLine72.Y1, 63.X1, 23, 28, 13..15, 03, 02)
            Case 560 : Return 691 ' decided: AxisExtendFrm.Designer.vb:982 DiagramLine53.X1
            Case 562 : Return 699 ' decided: AxisExtendFrm.Designer.vb:1137,1200 DiagramLine38.Y2/36.Y1; BorderBoxFrm2.Designer.vb:698 ButtonStripPanel width; a ControlLayoutBuilder2 slot, kept <= CHV(3176)
            Case 563 : Return 335 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:264); must lie within 0..colcount = CHV(253) and be distinct
            Case 568 : Return 7150 ' decided: Tag of the second companion button of a panel row (PanelFrm.3.vb:265, 450); read nowhere, distinct
            Case 570 : Return 7151 ' decided: Tag of a row's marker picture / fallback tag of a row's control (PanelFrm.3.vb:398, 614); read nowhere, distinct
            Case 571 : Return 336 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:412); must lie within 0..colcount = CHV(253) and be distinct
            Case 572 : Return 337 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:305); must lie within 0..colcount = CHV(253) and be distinct
            Case 575 : Return 360 ' decided: FormBuilder BuildFormFields Case CHV(575) To CHV(575)+2 (FormBuilder.vb:883), variants code-360 = 0..2; 360..362 clear of the other labels
            Case 577 : Return 338 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:258); must lie within 0..colcount = CHV(253) and be distinct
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
            Case 657 : Return 8240 ' decided: MenuBuilder.vb:58 Select Case base, Case 0..5,7..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 658 : Return 341 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:265); must lie within 0..colcount = CHV(253) and be distinct
            Case 659 : Return 205 ' AssetBuilder F23 shade 9 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 670 : Return 432 ' decided: FormBuilder.vb:258 BuildRangeButton value2, stored in the item's DataArray (+1); distinct
            Case 671 : Return 433 ' decided: FormBuilder.vb:273 BuildRangeButton value2, stored in the item's DataArray (+1); distinct
            Case 672 : Return 434 ' decided: FormBuilder.vb:275 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 674 : Return 102 ' AssetBuilder shade-5 list: F13 = 98+4; colour (0,255,102) F3 spring green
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
            Case 734 : Return 343 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:422); must lie within 0..colcount = CHV(253) and be distinct
            Case 736 : Return 344 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:275); must lie within 0..colcount = CHV(253) and be distinct
            Case 737 : Return 315 ' decided: AssetBuilder F5 = group 3 (Case CHV(737) To CHV(519), .Begin(1..15)) shade 1, placed after the fixed colours
            Case 739 : Return 345 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:308); must lie within 0..colcount = CHV(253) and be distinct
            Case 740 : Return 213 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 3 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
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
            Case 763 : Return 686 ' decided: AxisExtendFrm.Designer.vb:912.. frame line y (DiagramLine60, 17, 20, 14, 16, 13, 11, 01)
            Case 765 : Return 346 ' decided: FormBuilder CHV(527) branch colinfo slot (FormBuilder.vb:419); must lie within 0..colcount = CHV(253) and be distinct
            Case 767 : Return 103 ' machine: PassTrialCalculator.vb:300
            Case 768 : Return 104 ' machine: PanelBuilder.vb:501
            Case 774 : Return 8220 ' decided: LayoutModule.vb:41 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 776 : Return 703 ' decided: AxisExtendFrm.Designer.vb:239,551 SettingsPanel/DiagramContainer width inside ContentPanel at x=10
            Case 792 : Return 8260 ' decided: RibbonBuilder.vb:38 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 803 : Return 435 ' decided: FormBuilder.vb:834 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 805 : Return 436 ' decided: FormBuilder.vb:96 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 806 : Return 437 ' decided: FormBuilder.vb:87 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 810 : Return 116 ' machine: PassSolver.vb:41 clsCrsStudyMethods.vb:525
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
            Case 963 : Return 209 ' AssetBuilder F23 shade 13 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 967 : Return 81 ' array fill: ColorChooserFrm.3.vb:144 ColorChooserFrm.3.vb:262
            Case 980 : Return 438 ' decided: FormBuilder.vb:205 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 984 : Return 204 ' AssetBuilder F23 shade 8 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 988 : Return 8540 ' decided: LayoutModule2.vb:1229 Case label (group-sequential screen, 4th of 4); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 989 : Return 618 ' decided: AxisExtendFrm.Designer.vb:239,551 SettingsPanel/DiagramContainer height inside ContentPanel at y=10; above the label row CHV(814)
            Case 994 : Return 8400 ' decided: ScreenLayoutBuilder.vb:25 Select Case base, Case 0..6,9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1000 : Return 109 ' machine: ExtraPowerCalc.vb:43 FormLayoutBuilder.vb:1305
            Case 1008 : Return 985 ' decided: BorderBoxFrm.Designer.vb:159,1161 form/FormBackPanel height; BottomPanel at CHV(3177) plus 45 fits inside
            Case 1009 : Return 147 ' machine: PowerAnalysisHelpers.vb:600 PowerCalculator28.vb:190 (+3)
            Case 1067 : Return 244 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 5 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 1081 : Return 8360 ' decided: ControlLayoutBuilder3.vb:30 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1105 : Return 216 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 6 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255
            Case 1106 : Return 439 ' decided: FormBuilder.vb:865 BuildTypedButtonHeight value2, stored in the item's DataArray; distinct
            Case 1109 : Return 440 ' decided: FormBuilder.vb:834 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 1136 : Return 441 ' decided: FormBuilder.vb:1010 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 1146 : Return 148 ' machine: DetailSolver.vb:167 PowerCalculator19.vb:560 (+5)
            Case 1150 : Return 8440 ' decided: ReportLayoutBuilder2.vb:35 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1156 : Return 8860 ' decided: PanelBuilder.vb:819 Case label range base, +0..1; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1157 : Return 622 ' certain: MT19937 second pass ends at N-2 (PseudoRandom.vb:72)
            Case 1160 : Return 623 ' certain: MT19937 last slot N-1 (PseudoRandom.vb:77,78)
            Case 1162 : Return 8160 ' decided: LayoutBuilder7.vb:20 Select Case base, Case 0..4,8; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1164 : Return 624 ' certain: MT19937 N, block regenerated when the read position reaches it (PseudoRandom.vb:61)
            Case 1167 : Return 8300 ' decided: ToolbarLayoutBuilder.vb:24 Select Case base, Case 0..4; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1178 : Return 8380 ' decided: CatalogBuilder.vb:23 Select Case base, Case 0..5,9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1184 : Return 233 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 1185 : Return 8040 ' decided: FormLayouts.vb:19 Select Case base, Case 0..6,9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1194 : Return 82 ' array fill: ColorChooserFrm.3.vb:145 ColorChooserFrm.3.vb:263
            Case 1218 : Return 380 ' decided: FormBuilder.vb:1039 CreateField width (siblings CreateField(90|116|245, 60|100|120)); a plain field width
            Case 1245 : Return 694 ' decided: AxisExtendFrm.Designer.vb:983 DiagramLine53.X2
            Case 1252 : Return 603 ' decided: BorderBoxFrm.Designer.vb:227 MarkerPanel.Top
            Case 1290 : Return 280 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1300 : Return 282 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1302 : Return 283 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1304 : Return 284 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1309 : Return 285 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 1326 : Return 78 ' array fill: ColorChooserFrm.3.vb:137 ColorChooserFrm.3.vb:257
            Case 1327 : Return 198 ' AssetBuilder F23 shade 2 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 1358 : Return 79 ' array fill: ColorChooserFrm.3.vb:138 ColorChooserFrm.3.vb:258
            Case 1370 : Return 217 ' decided: AssetBuilder F20 (Case CHV(708) To CHV(360)) shade 7 at slot 210+shade; F20 lies in 211..225 as its colour uses need values <= 255; row-7 list has one of F5/F20 missing, taken as F20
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
            Case 1636 : Return 443 ' decided: FormBuilder.vb:545 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 1639 : Return 444 ' decided: FormBuilder.vb:547 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 1690 : Return 1004 ' decided: PASSFrm.2.designer.vb client width: ClientSize and the width of the top-docked PanelFive/PanelOne/SplitterPanel/MainPanel (their y = CHV(30), CHV(203), CHV(204), CHV(335) chain fits the table); also a panel item number in the group-sequential code, below ItemCapacity CHV(4721); distinct
            Case 1759 : Return 8820 ' decided: BuildSheet.vb:561 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 1790 : Return 196 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 15 = 181+shade; 182,183,184 machine-forced at shades 1-3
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
            Case 2021 : Return 8520 ' decided: LayoutModule2.vb:885 Case label (group-sequential screen, 3rd of 4); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 2032 : Return 7153 ' decided: Tag of the browse button beside a row's text box (PanelFrm.3.vb:79, 244); read nowhere (OnBrowseButtonClick finds the row by Array.IndexOf), distinct
            Case 2038 : Return 226 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 2043 : Return 231 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 2044 : Return 249 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 10 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 2045 : Return 259 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2046 : Return 262 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2059 : Return 232 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 2060 : Return 234 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 2087 : Return 2500 ' decided: first size of Table0Entries; ReDim Preserve to the loaded count follows
            Case 2095 : Return 446 ' decided: FormBuilder.vb:742 BuildRangeButton value2, stored in the item's DataArray; distinct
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
            Case 2397 : Return 187 ' AssetBuilder F22 (Case 182 To CHV(1790)) shade 6 = 181+shade; 182,183,184 machine-forced at shades 1-3
            Case 2399 : Return 197 ' AssetBuilder F23 shade 1 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 2402 : Return 207 ' AssetBuilder F23 shade 11 = slot 196+shade: group 2 (182 To CHV(963), CHV(2600), CHV(1884)) fills .aqzn(1..30) only if F23 follows F22
            Case 2422 : Return 252 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 13 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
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
            Case 2671 : Return 8960 ' decided: LayoutBuilder4.vb:539 first of the three section-8 codes (+0..2); no procedure pinned, above every procedure id; must be <= CHV(2673)
            Case 2673 : Return 8980 ' decided: LayoutBuilder4.vb:44 upper limit of the codes routed by the two offset tables: must be >= the table codes CHV(149)+0..8 = 100..108, CHV(2536)+0..13 and CHV(2671)+0..2, and below the section-9 codes CHV(3430), CHV(4193) (CHV(1516)=700, held for AxisExtendFrm, falls below it, so id 700 is routed by the tables and gets no screen here)
            Case 2713 : Return 8060 ' decided: FormLayoutBuilder3.vb:17 Select Case base, Case 0,2..7; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 2773 : Return 237 ' machine: SampleSizeMath.vb:39
            Case 2774 : Return 257 ' decided: AssetBuilder F2 grey, shade 1, placed in write order after white 255
            Case 2775 : Return 8080 ' decided: FormLayoutBuilder4.vb:15 Select Case base, Case 0..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 2821 : Return 261 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 2857 : Return 481 ' decided: FormBuilder.vb:976 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2947 : Return 482 ' decided: FormBuilder.vb:614 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 2990 : Return 8100 ' decided: FormLayoutBuilder5.vb:21 Select Case base, Case 0..2,4..9; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3018 : Return 483 ' decided: FormBuilder.vb:956 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3043 : Return 484 ' decided: FormBuilder.vb:948 BuildRangeButton value2, stored in the item's DataArray; distinct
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
            Case 3189 : Return 247 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 8 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12; colour grey 247 between 240 and white (F18 shade 14)
            Case 3194 : Return 8620 ' decided: ToolbarBuilder.2.vb:39 Case label shared with CHV(1146); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3197 : Return 229 ' AssetBuilder: 15th slot of families F17..F7 in the shade-15 range CHV(2038) To 237 (=CHV(2773), F6), written in descending slot order
            Case 3198 : Return 268 ' AssetBuilder fixed colour slot in write order after white 255 (shade ranges 1302 To 290, 290 To 278, 268 To 300 ... cover write-order neighbours)
            Case 3199 : Return -2147483648 ' certain: MT19937 UPPER_MASK &H80000000 (PseudoRandom.vb:68,73); Decimal sign flag in designer spin bounds (FillColorFrm.2.vb:430, MetaDisplay3DFrm.Designer.vb:635)
            Case 3201 : Return 396 ' certain: MT19937 last slot pairs with mt(M-1)=mt(396) (PseudoRandom.vb:78)
            Case 3203 : Return 488 ' decided: FormBuilder.vb:572 LayoutPanelA style number, stored as PlotSubType of each laid-out item; distinct
            Case 3205 : Return 1048576 ' high: MouseButtons.Left (&H100000): the button compared with e.Button in MouseDown handlers (FillColorFrm.3.vb:49,56; GradientFrm.vb:79 starts a drag; GSPlotFrm.7.vb:104) and passed in the synthetic MouseEventArgs that the Enter/Space key handlers send down the same path as a click (GSPlotFrm.7.vb:117, PanelFrm1.vb:130, ScatterPlotFrm1.4.vb:234)
            Case 3208 : Return 1500 ' decided: first size of Table1Entries; ReDim Preserve to the loaded count follows
            Case 3216 : Return 489 ' decided: FormBuilder.vb:1006 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3217 : Return 490 ' decided: FormBuilder.vb:1004 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 3218 : Return 491 ' decided: FormBuilder.vb:1003 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 3232 : Return 492 ' decided: FormBuilder.vb:1009 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 3233 : Return 493 ' decided: FormBuilder.vb:1007 BuildTypedButtonBasic value3, stored in the item's DataArray; distinct
            Case 3247 : Return 248 ' AssetBuilder F21 (Case CHV(306) To CHV(1542)) shade 9 = 239+shade: 245,246,250,251 are machine values at shades 6,7,11,12
            Case 3253 : Return 8800 ' decided: BuildSheet.vb:255 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3256 : Return 8180 ' decided: LayoutDefinitions.vb:23 Select Case base, Case 0..5; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3270 : Return 8660 ' decided: ToolbarBuilder.2.vb:356 Case label shared with CHV(984); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3280 : Return 494 ' decided: FormBuilder.vb:520 FormatCellWithValue value2, stored in the item's DataArray; distinct
            Case 3305 : Return 8700 ' decided: ToolbarBuilder.2.vb:966 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3306 : Return 8840 ' decided: PanelBuilder.vb:819 Case label; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3316 : Return 720 ' decided: PASSFrm.2.designer.vb client height: ClientSize and the height of PanelThree/PanelFour (Fill); distinct
            Case 3319 : Return 8500 ' decided: UnitLabels.vb:21 Select Case base, Case 0..5; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3337 : Return 495 ' decided: FormBuilder.vb:488 LayoutPanel style number, stored as PlotSubType of each laid-out item; distinct
            Case 3339 : Return 496 ' decided: FormBuilder.vb:446 FormatCellWithValue value2, stored in the item's DataArray; distinct
            Case 3361 : Return 497 ' decided: FormBuilder.vb:457 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 3362 : Return 498 ' decided: FormBuilder.vb:458 BuildRangeButton value1, stored in the item's DataArray (+1); distinct
            Case 3419 : Return 499 ' decided: FormBuilder.vb:96 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 3430 : Return 9000 ' decided: LayoutBuilder4.vb:548 section-9 code, must be > CHV(2673); no procedure pinned, above every procedure id
            Case 3452 : Return 500 ' decided: FormBuilder.vb:71 FormatCell value2, stored in the item's DataArray (+1); distinct
            Case 3459 : Return 2147483647 ' certain: MT19937 LOWER_MASK &H7FFFFFFF (PseudoRandom.vb:68,73)
            Case 3659 : Return 501 ' decided: FormBuilder.vb:102 BuildToolButtonIndex value1, stored in the item's DataArray (+1); distinct
            Case 3851 : Return 8560 ' decided: ToolbarBuilder.vb:38 Case label shared with CHV(678); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 3960 : Return 370 ' decided: ExpiryStatus.FormatExpiryMessage Case CHV(3960)+0..6 (ExpiryStatus.vb:25-50); 370..376 stay clear of the literal arms 0,1,4,5,8..12, so Order 0 (never set) reaches Case 0
            Case 3977 : Return 8200 ' decided: LayoutFactory.vb:33 Select Case base, Case 0,8..15; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 4045 : Return 7154 ' decided: Tag of the browse button of a list row (PanelFrm.3.vb:1047, 1404; BuildSheet.vb:397 item number); read nowhere, distinct
            Case 4115 : Return 502 ' decided: FormBuilder.vb:95 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 4193 : Return 9020 ' decided: LayoutBuilder4.vb:548 section-9 code, must be > CHV(2673); no procedure pinned, above every procedure id
            Case 4404 : Return 503 ' decided: FormBuilder.vb:545 BuildRangeButton value2, stored in the item's DataArray; distinct
            Case 4452 : Return 131160 ' decided: ShortcutKeys of the first context-menu item (SigmaFrm.Designer.vb:615 grid menu, OptionsFrm.2.designer.vb:1461,1497): Ctrl+X; a Ctrl+letter so ToolStripMenuItem accepts it
            Case 4453 : Return 131139 ' decided: ShortcutKeys of the second context-menu item (SigmaFrm.Designer.vb:622, OptionsFrm.2.designer.vb:1465,1501): Ctrl+C
            Case 4454 : Return 131158 ' decided: ShortcutKeys of the third context-menu item, after the separator (SigmaFrm.Designer.vb:634, OptionsFrm.2.designer.vb:1471,1507): Ctrl+V
            Case 4455 : Return 131140 ' decided: ShortcutKeys of the fourth context-menu item (SigmaFrm.Designer.vb:641, OptionsFrm.2.designer.vb:1475,1511): Ctrl+D
            Case 4456 : Return 131137 ' decided: ShortcutKeys of the fifth context-menu item (SigmaFrm.Designer.vb:648, OptionsFrm.2.designer.vb:1479,1515): Ctrl+A
            Case 4458 : Return 504 ' decided: FormBuilder.vb:89 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 4526 : Return 0 ' decided: ChartStyler.vb:991 ToLinePattern, the pattern of its first case (line type ConstantHashValue(1)) and of Case Else: LinePattern.Solid, number 0 of the library's enum (an enum number, so not distinct)
            Case 4531 : Return 7300 ' decided: ChartStyler.vb:1016-1023 ToPointShape, the first code of the program's symbol-shape enum (Enums._SymbolShapes); its cases use base, base+2, base+4, base+5, so 7300..7305 are kept clear of other values; distinct (above the 71xx tags, below the 8000..9020 screen blocks)
            Case 4535 : Return 8680 ' decided: ToolbarBuilder.2.vb:356 Case label shared with CHV(984); no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 4551 : Return 8580 ' decided: ToolbarBuilder.vb:290 Case label shared with CHV(678)+2; no procedure is pinned to it, so it lies above every procedure id (dispatch key 0..938 + CH(15)) and the screen module answers 'not mine' for every real id; blocks of 20 keep base+offsets apart
            Case 4556 : Return 505 ' decided: FormBuilder.vb:95 BuildRangeButton value1, stored in the item's DataArray; distinct
            Case 4563 : Return 506 ' decided: FormBuilder.vb:154 LayoutGridB style number, stored as PlotSubType of each laid-out item; distinct
            Case 4670 : Return 3000 ' decided: first size of Table2Entries; ReDim Preserve to the loaded count follows
            Case 4672 : Return -986896 ' decided: back colour of a disabled row control, Color.FromArgb(CHV(4672)) (PanelFrm.3.vb:60 and 14 more); an opaque ARGB (alpha FF) is needed or the box turns transparent; &HFFF0F0F0 = the Windows Control grey
            Case 4715 : Return -227 ' certain: MT19937 second pass partner offset M-N (PseudoRandom.vb:74)
            Case 4716 : Return -1658038656 ' certain: MT19937 tempering mask b &H9D2C5680 (PseudoRandom.vb:87)
            Case 4717 : Return -272236544 ' certain: MT19937 tempering mask c &HEFC60000 (PseudoRandom.vb:88)
            Case 4721 : Return 2000 ' decided: GlobalState.ItemCapacity, sizes ReportItems only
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
