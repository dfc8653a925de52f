Imports PASS_2025.Enums
Imports PASS_2025.ConstantTable2
Imports PASS_2025.StringTable

Module BuildSheet
	''' <summary>
	''' Fills panel and items for one layout variant chosen by selector, and returns the title and
	''' last index through the ByRef parameters. Every recognised variant sets title to the same
	''' string first. It then places each item into a fixed slot of items. A selector that matches
	''' none of the four cases returns at once, leaving title, lastIndex, items and panel as the
	''' caller passed them.
	''' </summary>
	Public Sub BuildSheet2(ByRef selector As Integer, ByRef title As String, ByRef lastIndex As Integer, ByRef items() As String, ByRef panel As PanelLayoutHelper.PanelState)

		' Select Case takes the first clause that matches. If two of these ConstantHashValue
		' results were equal, only the earlier variant could ever be reached.
		Select Case selector
			Case ConstantHashValue(2354)
				' These locals start at zero or Nothing and are each set in one particular step.
				' buttonY is set in the step holding the ConstantHashValue(4) range button.
				' buttonX and tipText are set in the tool-button step. leftPos, rightPos and
				' itemWidth are set in the FormatDefault step, and helpText in the indented-label
				' step. Any step that reads one of them must run after the step that sets it, or
				' it builds with zero or Nothing.
				Dim buttonY, buttonX As Integer
				Dim helpText As String
				Dim leftPos, rightPos, itemWidth As Integer
				Dim headingText, tipText As String
				Dim opt As Integer
				title = GetString(1759409)
				opt = PASS_2025.ShapeFrm2.ComputeSelectorCode(123)
				' The steps of this variant run through a dispatch loop rather than in written
				' order. Each step ends by storing a value in opt. At the top of the loop that
				' value is XORed with ConstantHashValue(62), and the result picks the next Case.
				' XOR with the same key undoes itself, so a step that wants Case L next must store
				' L Xor key: with a key of 3, storing 6 selects Case 5. Changing the key, a stored
				' literal or a Case label changes the order in which the steps run.
				Do
					opt = opt Xor ConstantHashValue(62)
					Select Case opt
						Case -170
							items(ConstantHashValue(65)) = panel.MakeFooter(GetString(1759362), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							' Each BackupPage in this variant has a matching RestoreBackup in a
							' later step, and this variant has three of each. Keep them paired
							' when steps are moved or removed.
							panel.BackupPage(ConstantHashValue(1) <> 0)
							panel.RestorePage()
							panel.LayoutColumns(ConstantHashValue(353), ConstantHashValue(95), ConstantHashValue(309))
							items(ConstantHashValue(146)) = panel.MakeFooter(GetString(1757728), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(248)) = panel.MakeFooter(GetString(1781081), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							opt = -20
						Case -169
							items(ConstantHashValue(8)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1781238), GetString(1781266), ConstantHashValue(4002), ConstantHashValue(1943), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(104)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1781321), GetString(1781465), ConstantHashValue(4003), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1781445))
							items(ConstantHashValue(52)) = panel.FormatRaw(GetString(1780056))
							items(ConstantHashValue(46)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1777915), ConstantHashValue(0), ConstantHashValue(4027), ConstantHashValue(1844), GetString(1777876), ConstantHashValue(316))
							items(ConstantHashValue(23)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1777960), GetString(1777958), ConstantHashValue(194), ConstantHashValue(1847))
							opt = -21
						Case -168
							items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1777944), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1777951), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							panel.BackupPage(ConstantHashValue(1) <> 0)
							panel.RestorePage()
							panel.LayoutColumns(ConstantHashValue(708), ConstantHashValue(199), ConstantHashValue(309))
							items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1759362), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							opt = -19
						Case -167
							panel.BeginIndent()
							items(ConstantHashValue(636)) = panel.BuildLabelPlain(GetString(1778683))
							items(ConstantHashValue(61)) = panel.BuildLabelPlain(GetString(1777517))
							panel.EndIndent()
							items(ConstantHashValue(44)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1801681), GetString(1777958), ConstantHashValue(194), ConstantHashValue(1847))
							' helpText is read by the ConstantHashValue(4028) button in a later
							' step. If that step ran first it would get Nothing.
							helpText = panel.GetText(GetString(1801671), "")
							opt = -47
						Case -166
							panel.SetMargins(ConstantHashValue(149), ConstantHashValue(309))
							items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801997), GetString(1802173), ConstantHashValue(224), ConstantHashValue(223))
							items(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1791557), GetString(1791695), ConstantHashValue(225), ConstantHashValue(223))
							items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1789953), GetString(1789956), ConstantHashValue(2681), ConstantHashValue(223))
							items(ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1790379), GetString(1817214), ConstantHashValue(4009), ConstantHashValue(223))
							items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1815147), GetString(1804395), ConstantHashValue(2912), ConstantHashValue(223))
							opt = -38
						Case -165
							items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1804397), ConstantHashValue(1), ConstantHashValue(2210), panel.GetText(GetString(1804368), ""))
							panel.BeginIndent()
							items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), "", GetString(1777958), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
							panel.EndIndent()
							items(ConstantHashValue(191)) = panel.BuildLabelA()
							items(ConstantHashValue(98)) = panel.BuildLabelC()
							opt = -45
						Case -164
							panel.RestorePage()
							panel.LayoutColumns(ConstantHashValue(71), ConstantHashValue(338), ConstantHashValue(309))
							items(ConstantHashValue(1146)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1759362), GetString(1804365), ConstantHashValue(4035), ConstantHashValue(223))
							items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1781081), GetString(1804359), ConstantHashValue(4036), ConstantHashValue(223))
							items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805077), GetString(1805071), ConstantHashValue(4037), ConstantHashValue(223))
							items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805147), GetString(1805230), ConstantHashValue(2913), ConstantHashValue(223))
							opt = -17
						Case -163
							items(ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805217), GetString(1803327), ConstantHashValue(2914), ConstantHashValue(223))
							items(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803418), GetString(1803327), ConstantHashValue(2914), ConstantHashValue(223))
							items(ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803512), GetString(1803506), ConstantHashValue(4016), ConstantHashValue(223))
							items(ConstantHashValue(49)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803472), GetString(1809884), ConstantHashValue(4017), ConstantHashValue(223))
							items(ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1809864), GetString(1802173), ConstantHashValue(224), ConstantHashValue(223))
							panel.RestoreBackup(ConstantHashValue(1) <> 0)
							opt = -39
						Case -162
							items(ConstantHashValue(251)) = panel.MakeFooter(GetString(1805077), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1805147), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(249)) = panel.MakeFooter(GetString(1810095), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							panel.RestoreBackup(ConstantHashValue(1) <> 0)
							items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1828406))
							panel.SavePage()
							opt = -24
						Case -161
							items(ConstantHashValue(108)) = panel.MakeTitle(GetString(1757728), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							items(ConstantHashValue(27)) = panel.MakeTitle(GetString(1781081), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							items(ConstantHashValue(114)) = panel.MakeTitle(GetString(1805077), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							items(ConstantHashValue(1)) = panel.MakeTitle(GetString(1805147), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							items(ConstantHashValue(12)) = panel.MakeTitle(GetString(1810095), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							panel.RestoreBackup(ConstantHashValue(1) <> 0)
							opt = -46
						Case -160
							panel.SetRowHeight(ConstantHashValue(0))
							items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1820587))
							items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1850434), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
							' The first argument is the only value that differs between the four
							' LayoutPanel calls: ConstantHashValue 4030, 4042, 4047 and 4050. The
							' last argument is ConstantHashValue(218) in all of them.
							PanelLayoutHelper.LayoutPanel(ConstantHashValue(4030), items, panel, ConstantHashValue(218))
							panel.SetColumnRange(ConstantHashValue(149), ConstantHashValue(85))
							items(ConstantHashValue(166)) = panel.TextHeadingE()
							opt = -42
						Case -159
							items(ConstantHashValue(708)) = panel.FormatDefault()
							items(ConstantHashValue(678)) = panel.BuildLabelB()
							' leftPos, rightPos and itemWidth feed every MakeTitle and MakeFooter
							' call in this variant, so this step must run before those. rightPos
							' is ConstantHashValue(98) here, against ConstantHashValue(95) in the
							' straight-line variant and ConstantHashValue(199) in the other two.
							leftPos = ConstantHashValue(146)
							rightPos = ConstantHashValue(98)
							itemWidth = ConstantHashValue(206)
							items(ConstantHashValue(309)) = panel.TextHeadingC()
							opt = -40
						' This is the only place this variant allocates items. ReDim without
						' Preserve throws away whatever array the caller passed in. This step
						' therefore has to run before every step that writes into items, or those
						' writes are lost. lastIndex is handed back to the caller through the
						' ByRef parameter.
						Case -158
							lastIndex = ConstantHashValue(708)
							' The upper bound is lastIndex + ConstantHashValue(1) - 1. With
							' lastIndex 10 and an added value of 2, the slots run 0 to 11. Every
							' index written later must fall inside that bound or the write throws
							' IndexOutOfRangeException. That includes the FormatDefault slot at
							' ConstantHashValue(708), the same value as lastIndex.
							ReDim items(lastIndex + ConstantHashValue(1) - 1)
							' The third value is ConstantHashValue(242) here and in the
							' ConstantHashValue(1544) variant. The ConstantHashValue(3253) variant
							' passes ConstantHashValue(629).
							panel.SetupPage(ConstantHashValue(353), ConstantHashValue(160), ConstantHashValue(242), ConstantHashValue(1) <> 0)
							headingText = panel.GetText(GetString(1850558), "")
							items(ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3996), headingText, ConstantHashValue(85))
							items(ConstantHashValue(103)) = panel.BuildTextSpan(GetString(1849321), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
							opt = -44
						Case -157
							items(ConstantHashValue(50)) = panel.FormatRaw(GetString(1849319))
							items(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1847544), ConstantHashValue(0), ConstantHashValue(4028), ConstantHashValue(1557), helpText, ConstantHashValue(728))
							items(ConstantHashValue(110)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1777951), GetString(1847489), ConstantHashValue(194), ConstantHashValue(1558))
							items(ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantHashValue(209), _RangeType), GetString(1847935), GetString(1847489), ConstantHashValue(1126), ConstantHashValue(1433))
							items(ConstantHashValue(111)) = panel.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(1847967), GetString(1847489), ConstantHashValue(253), ConstantHashValue(4029))
							items(ConstantHashValue(21)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1757728), GetString(1777958), ConstantHashValue(194), ConstantHashValue(1601))
							opt = -43
						Case -156
							panel.SavePage()
							panel.SetMargins(ConstantHashValue(149), ConstantHashValue(309))
							items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1801997), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1791557), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(644)) = panel.MakeFooter(GetString(1790379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(204)) = panel.MakeFooter(GetString(1777951), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
							opt = -28
						Case -155
							items(ConstantHashValue(112)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1791557), GetString(1848150), ConstantHashValue(43), ConstantHashValue(3998))
							' buttonY is set here, and the loader step reads it later.
							buttonY = ConstantHashValue(212)
							items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1838752))
							items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1838846))
							items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(113), _RangeType), GetString(1838812), GetString(1839697), ConstantHashValue(2179), ConstantHashValue(2977))
							items(ConstantHashValue(279)) = panel.BuildRangeButton(CType(ConstantHashValue(59), _RangeType), GetString(1839792), GetString(1840101), ConstantHashValue(2179), ConstantHashValue(3999))
							opt = -37
						Case -154
							items(ConstantHashValue(101)) = panel.BuildTextSpan(GetString(1840094), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
							items(ConstantHashValue(7)) = panel.FormatPlain(GetString(1840074))
							items(ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1840079), ConstantHashValue(1), ConstantHashValue(3997), ConstantHashValue(3551), "", ConstantHashValue(338))
							items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1862660))
							items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1866426))
							items(ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1801997), GetString(1858827), ConstantHashValue(174), ConstantHashValue(175))
							opt = -41
						Case -153
							' Both loader calls receive buttonX and buttonY. In this loop those
							' are assigned only in two other steps, so both of those steps have to
							' come before this one.
							ButtonSetLoader.BuildButtons(items, panel, buttonX, buttonY)
							ButtonSetLoader.BuildSecondaryButtons(items, panel, buttonX, buttonY)
							panel.SetColumnRange(ConstantHashValue(85), ConstantHashValue(1309))
							items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1858816))
							items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1877442), ConstantHashValue(1), ConstantHashValue(2038))
							items(ConstantHashValue(633)) = panel.BuildLabelTextBasic(GetString(1877548), ConstantHashValue(0), ConstantHashValue(2038))
							' The next step here comes from ComputeSelectorCode(124) rather than a
							' literal. It still passes through the XOR at the top of the loop.
							opt = PASS_2025.ShapeFrm2.ComputeSelectorCode(124)
						Case -152
							items(ConstantHashValue(262)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1877694), GetString(1877668), ConstantHashValue(4010), ConstantHashValue(223))
							items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1777951), GetString(1876113), ConstantHashValue(4031), ConstantHashValue(223))
							items(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1757728), GetString(1876108), ConstantHashValue(4032), ConstantHashValue(223))
							items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1778683), GetString(1867944), ConstantHashValue(4033), ConstantHashValue(223))
							items(ConstantHashValue(525)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801681), GetString(1867951), ConstantHashValue(4034), ConstantHashValue(223))
							panel.BackupPage(ConstantHashValue(1) <> 0)
							opt = -18
						Case -151
							' buttonX is read both by the tool button below and by the loader
							' step. It must be assigned before either of them runs.
							buttonX = ConstantHashValue(1232)
							items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1868211))
							items(ConstantHashValue(631)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX, ConstantHashValue(1936))
							tipText = panel.GetText(GetString(1868306), "")
							items(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1873101), ConstantHashValue(0), ConstantHashValue(4000), ConstantHashValue(4001), tipText, ConstantHashValue(1290))
							items(ConstantHashValue(198)) = panel.BuildRangeButtonText(CType(ConstantHashValue(887), _RangeType), GetString(1873199), GetString(1873152), ConstantHashValue(2897), ConstantHashValue(1940), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							opt = -27
						Case -150
							panel.SavePage()
							panel.SetMargins(ConstantHashValue(199), ConstantHashValue(309))
							items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1801997), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1791557), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1789953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1790379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							opt = -22
						' This is the only exit from the loop. Every other Case stores a next
						' value and loops again.
						Case -149
							Return
						' A value that matches no Case restarts the loop from
						' ComputeSelectorCode(123), the same start used before the loop.
						Case Else
							opt = PASS_2025.ShapeFrm2.ComputeSelectorCode(123)
					End Select
				Loop

			' This variant places its items in plain written order, with no dispatch loop. Its
			' statements run exactly as listed.
			Case ConstantHashValue(3253)
				Dim headingText, tipText, helpText As String
				Dim buttonY, buttonX, leftPos, rightPos, itemWidth As Integer
				title = GetString(1759409)
				lastIndex = ConstantHashValue(708)
				' ReDim discards the caller's array. Every index written below must lie within
				' lastIndex + ConstantHashValue(1) - 1.
				ReDim items(lastIndex + ConstantHashValue(1) - 1)
				' The third value here is ConstantHashValue(629), where the other SetupPage calls
				' pass ConstantHashValue(242).
				panel.SetupPage(ConstantHashValue(353), ConstantHashValue(160), ConstantHashValue(629), ConstantHashValue(1) <> 0)
				headingText = panel.GetText(GetString(1850558), "")
				items(ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3996), headingText, ConstantHashValue(85))
				items(ConstantHashValue(103)) = panel.BuildTextSpan(GetString(1849321), ConstantHashValue(155), ConstantHashValue(161), ConstantHashValue(0), ConstantHashValue(1))
				items(ConstantHashValue(101)) = panel.BuildTextSpan(GetString(1840094), ConstantHashValue(155), ConstantHashValue(68), ConstantHashValue(0), ConstantHashValue(1))
				items(ConstantHashValue(7)) = panel.FormatPlain(GetString(1840074))
				items(ConstantHashValue(15)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1840079), ConstantHashValue(1), ConstantHashValue(3997), ConstantHashValue(3551), "", ConstantHashValue(338))
				items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1862660))
				items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1866426))
				items(ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1801997), GetString(1858827), ConstantHashValue(174), ConstantHashValue(175))
				items(ConstantHashValue(112)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1791557), GetString(1848150), ConstantHashValue(43), ConstantHashValue(3998))
				' buttonY and buttonX are set before the tool button and the loader calls that
				' read them.
				buttonY = ConstantHashValue(212)
				items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1838752))
				items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1838846))
				items(ConstantHashValue(25)) = panel.BuildRangeButton(CType(ConstantHashValue(113), _RangeType), GetString(1838812), GetString(1839697), ConstantHashValue(2179), ConstantHashValue(2977))
				items(ConstantHashValue(279)) = panel.BuildRangeButton(CType(ConstantHashValue(59), _RangeType), GetString(1839792), GetString(1840101), ConstantHashValue(2179), ConstantHashValue(3999))
				buttonX = ConstantHashValue(1232)
				items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1868211))
				items(ConstantHashValue(631)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX, ConstantHashValue(1936))
				tipText = panel.GetText(GetString(1868306), "")
				items(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1873101), ConstantHashValue(0), ConstantHashValue(4000), ConstantHashValue(4001), tipText, ConstantHashValue(1290))
				items(ConstantHashValue(198)) = panel.BuildRangeButtonText(CType(ConstantHashValue(887), _RangeType), GetString(1873199), GetString(1873152), ConstantHashValue(2897), ConstantHashValue(1940), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(8)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1781238), GetString(1781266), ConstantHashValue(4002), ConstantHashValue(1943), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(104)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1781321), GetString(1781465), ConstantHashValue(4003), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1781445))
				helpText = panel.GetText(GetString(1801671), "")
				items(ConstantHashValue(147)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1886619), ConstantHashValue(0), ConstantHashValue(4038), ConstantHashValue(4039), helpText, ConstantHashValue(271))
				items(ConstantHashValue(110)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1887212), GetString(1887190), ConstantHashValue(194), ConstantHashValue(4040))
				items(ConstantHashValue(213)) = panel.BuildRangeButton(CType(ConstantHashValue(209), _RangeType), GetString(1885221), GetString(1848150), ConstantHashValue(1126), ConstantHashValue(4041))
				items(ConstantHashValue(111)) = panel.BuildRangeButton(CType(ConstantHashValue(252), _RangeType), GetString(1885287), GetString(1885258), ConstantHashValue(253), ConstantHashValue(1248))
				items(ConstantHashValue(21)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1885371), GetString(1777958), ConstantHashValue(194), ConstantHashValue(1610))

				' This runs after buttonX and buttonY are set and after all the items above are
				' placed.
				ButtonSetLoader.BuildButtons(items, panel, buttonX, buttonY)
				ButtonSetLoader.BuildSecondaryButtons(items, panel, buttonX, buttonY)

				panel.SetColumnRange(ConstantHashValue(85), ConstantHashValue(1309))
				items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1858816))
				items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1877442), ConstantHashValue(1), ConstantHashValue(2038))
				items(ConstantHashValue(633)) = panel.BuildLabelTextBasic(GetString(1877548), ConstantHashValue(0), ConstantHashValue(2038))

				items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1804397), ConstantHashValue(1), ConstantHashValue(2210), panel.GetText(GetString(1804368), ""))
				panel.BeginIndent()
				items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), "", GetString(1777958), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
				panel.EndIndent()
				items(ConstantHashValue(191)) = panel.BuildLabelA()
				items(ConstantHashValue(98)) = panel.BuildLabelC()
				items(ConstantHashValue(708)) = panel.FormatDefault()
				items(ConstantHashValue(678)) = panel.BuildLabelB()

				' These values must be set before the MakeTitle and MakeFooter calls below, which
				' all pass itemWidth and, for titles, leftPos or rightPos.
				leftPos = ConstantHashValue(146)
				rightPos = ConstantHashValue(95)
				itemWidth = ConstantHashValue(206)

				items(ConstantHashValue(309)) = panel.TextHeadingC()

				' Titles come in two groups. Those after SavePage and before BackupPage pass
				' leftPos. Those after RestorePage and LayoutColumns pass rightPos. RestoreBackup
				' then closes the block, so new titles must go into one group or the other, not
				' between the calls.
				panel.SavePage()
				panel.SetMargins(ConstantHashValue(199), ConstantHashValue(309))

				items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1801997), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1791557), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1789953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1790379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1777944), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1885699), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)

				' This BackupPage pairs with the RestoreBackup after the rightPos titles.
				panel.BackupPage(ConstantHashValue(1) <> 0)
				panel.RestorePage()
				panel.LayoutColumns(ConstantHashValue(708), ConstantHashValue(19), ConstantHashValue(309))

				items(ConstantHashValue(108)) = panel.MakeTitle(GetString(1885832), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
				items(ConstantHashValue(27)) = panel.MakeTitle(GetString(1781081), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
				items(ConstantHashValue(114)) = panel.MakeTitle(GetString(1805077), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
				items(ConstantHashValue(1)) = panel.MakeTitle(GetString(1805147), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
				items(ConstantHashValue(12)) = panel.MakeTitle(GetString(1810095), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)

				panel.RestoreBackup(ConstantHashValue(1) <> 0)

				panel.SetRowHeight(ConstantHashValue(0))
				items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1820587))
				items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1850434), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
				PanelLayoutHelper.LayoutPanel(ConstantHashValue(4042), items, panel, ConstantHashValue(218))
				panel.SetColumnRange(ConstantHashValue(149), ConstantHashValue(85))
				items(ConstantHashValue(166)) = panel.TextHeadingE()

				' The footer block repeats the two-group order: SavePage, the first footers,
				' RestorePage with LayoutColumns, then the second footers. Every footer passes
				' ConstantHashValue(0) as its last value.
				panel.SavePage()

				panel.SetMargins(ConstantHashValue(146), ConstantHashValue(309))

				items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1801997), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1791557), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(644)) = panel.MakeFooter(GetString(1790379), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(204)) = panel.MakeFooter(GetString(1885699), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))

				panel.RestorePage()
				panel.LayoutColumns(ConstantHashValue(708), ConstantHashValue(95), ConstantHashValue(309))

				items(ConstantHashValue(146)) = panel.MakeFooter(GetString(1885832), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(248)) = panel.MakeFooter(GetString(1781081), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(251)) = panel.MakeFooter(GetString(1805077), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1805147), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(249)) = panel.MakeFooter(GetString(1810095), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), ConstantHashValue(0))

				items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1828406))

				' The buttons also come in two groups. This SavePage and the SetMargins call open
				' the first group. BackupPage, RestorePage and LayoutColumns open the second, and
				' RestoreBackup ends it.
				panel.SavePage()
				panel.SetMargins(ConstantHashValue(149), ConstantHashValue(309))

				items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801997), GetString(1802173), ConstantHashValue(224), ConstantHashValue(223))
				items(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1791557), GetString(1791695), ConstantHashValue(225), ConstantHashValue(223))
				items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1789953), GetString(1789956), ConstantHashValue(2681), ConstantHashValue(223))
				items(ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1790379), GetString(1817214), ConstantHashValue(4009), ConstantHashValue(223))
				items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1815147), GetString(1804395), ConstantHashValue(2912), ConstantHashValue(223))
				items(ConstantHashValue(262)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1877694), GetString(1877668), ConstantHashValue(4010), ConstantHashValue(223))
				items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1885699), GetString(1884166), ConstantHashValue(4043), ConstantHashValue(223))
				items(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1885832), GetString(1891919), ConstantHashValue(4044), ConstantHashValue(223))
				items(ConstantHashValue(85)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1781081), GetString(1804359), ConstantHashValue(4045), ConstantHashValue(223))

				' This BackupPage pairs with the RestoreBackup just before Return.
				panel.BackupPage(ConstantHashValue(1) <> 0)

				panel.RestorePage()
				panel.LayoutColumns(ConstantHashValue(71), ConstantHashValue(338), ConstantHashValue(309))

				items(ConstantHashValue(57)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805077), GetString(1805071), ConstantHashValue(4046), ConstantHashValue(223))
				items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805147), GetString(1805230), ConstantHashValue(2913), ConstantHashValue(223))
				items(ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805217), GetString(1803327), ConstantHashValue(2914), ConstantHashValue(223))
				items(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803418), GetString(1803327), ConstantHashValue(2914), ConstantHashValue(223))
				items(ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803512), GetString(1803506), ConstantHashValue(4016), ConstantHashValue(223))
				items(ConstantHashValue(49)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803472), GetString(1809884), ConstantHashValue(4017), ConstantHashValue(223))
				items(ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1809864), GetString(1802173), ConstantHashValue(224), ConstantHashValue(223))

				panel.RestoreBackup(ConstantHashValue(1) <> 0)
				Return

			' This variant lays out more tool buttons and typed buttons than the others. Its items
			' are placed in plain written order.
			Case ConstantHashValue(1544)
				Dim headingText, labelText, linkText, tipText, noteText As String
				Dim buttonX, buttonY, leftPos, rightPos, itemWidth As Integer
				title = GetString(1759409)
				lastIndex = ConstantHashValue(708)
				ReDim items(lastIndex + ConstantHashValue(1) - 1)
				panel.SetupPage(ConstantHashValue(353), ConstantHashValue(160), ConstantHashValue(242), ConstantHashValue(1) <> 0)
				headingText = panel.GetText(GetString(1890442), "")
				items(ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3996), headingText, ConstantHashValue(85))
				items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1862660))
				items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1866426))
				items(ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1801997), GetString(1858827), ConstantHashValue(174), ConstantHashValue(175))
				items(ConstantHashValue(112)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1791557), GetString(1848150), ConstantHashValue(43), ConstantHashValue(3998))
				' Both button coordinates are set here, before the first tool button that reads
				' buttonX.
				buttonX = ConstantHashValue(1232)
				buttonY = ConstantHashValue(212)
				items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1890930))
				items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1890886))
				items(ConstantHashValue(173)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX, ConstantHashValue(1936))
				items(ConstantHashValue(810)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX, ConstantHashValue(1936))
				items(ConstantHashValue(23)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(1891248), GetString(1873152), ConstantHashValue(454), ConstantHashValue(1613), ConstantHashValue(149))
				labelText = panel.GetText(GetString(1889398), "")
				items(ConstantHashValue(21)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1889458), ConstantHashValue(0), ConstantHashValue(4020), ConstantHashValue(1246), labelText, ConstantHashValue(316))
				items(ConstantHashValue(110)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1889608), GetString(1890187), ConstantHashValue(175), ConstantHashValue(1589), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(213)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1912266), GetString(1912367), ConstantHashValue(175), ConstantHashValue(1458), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(147)) = panel.BuildRangeButton(CType(ConstantHashValue(113), _RangeType), GetString(1912335), GetString(1839697), ConstantHashValue(2179), ConstantHashValue(1456))
				items(ConstantHashValue(119)) = panel.BuildRangeButton(CType(ConstantHashValue(113), _RangeType), GetString(1912421), GetString(1839697), ConstantHashValue(2179), ConstantHashValue(1569))
				items(ConstantHashValue(111)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1912544), GetString(1781465), ConstantHashValue(1442), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
				linkText = panel.GetText(GetString(1912522), "")
				items(ConstantHashValue(258)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1889458), ConstantHashValue(0), ConstantHashValue(4021), ConstantHashValue(4022), linkText, ConstantHashValue(353))
				items(ConstantHashValue(170)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1912581), GetString(1912367), ConstantHashValue(175), ConstantHashValue(1571), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(103)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1912651), GetString(1781465), ConstantHashValue(1579), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1868211))
				items(ConstantHashValue(631)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX, ConstantHashValue(1936))
				tipText = panel.GetText(GetString(1868306), "")
				items(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1873101), ConstantHashValue(0), ConstantHashValue(4000), ConstantHashValue(4001), tipText, ConstantHashValue(1290))
				items(ConstantHashValue(198)) = panel.BuildRangeButtonText(CType(ConstantHashValue(887), _RangeType), GetString(1873199), GetString(1873152), ConstantHashValue(2897), ConstantHashValue(1940), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(8)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1781238), GetString(1781266), ConstantHashValue(4002), ConstantHashValue(1943), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(104)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1910879), GetString(1781465), ConstantHashValue(4003), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1781445))
				items(ConstantHashValue(16)) = panel.FormatRaw(GetString(1911042))
				' This tool button sits ConstantHashValue(3) left of the other tool buttons. The
				' offset is taken from buttonX, so buttonX must already hold its value.
				items(ConstantHashValue(27)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX - ConstantHashValue(3), ConstantHashValue(2198))
				panel.GetText(GetString(1911353), "")
				items(ConstantHashValue(108)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(1911388), ConstantHashValue(0), ConstantHashValue(2661), ConstantHashValue(1581), GetString(1911505), ConstantHashValue(316), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(109)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1911497), GetString(1910397), ConstantHashValue(175), ConstantHashValue(1354), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(114)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1910759), GetString(1781465), ConstantHashValue(1356), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(53)) = panel.FormatRaw(GetString(1908993))
				items(ConstantHashValue(214)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX - ConstantHashValue(3), ConstantHashValue(2198))
				noteText = panel.GetText(GetString(1909096), "")
				items(ConstantHashValue(146)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(1909168), ConstantHashValue(0), ConstantHashValue(2899), ConstantHashValue(1359), noteText, ConstantHashValue(353), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(248)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1909157), GetString(1909227), ConstantHashValue(2900), ConstantHashValue(1336), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
				items(ConstantHashValue(251)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1909206), GetString(1781465), ConstantHashValue(2901), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
				ButtonSetLoader.BuildButtons(items, panel, buttonX, buttonY)
				ButtonSetLoader.BuildSecondaryButtons(items, panel, buttonX, buttonY)
				panel.SetColumnRange(ConstantHashValue(85), ConstantHashValue(1309))
				items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1858816))
				items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1877442), ConstantHashValue(1), ConstantHashValue(2038))
				items(ConstantHashValue(633)) = panel.BuildLabelTextBasic(GetString(1877548), ConstantHashValue(0), ConstantHashValue(2038))
				items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1804397), ConstantHashValue(1), ConstantHashValue(2210), panel.GetText(GetString(1804368), ""))
				panel.BeginIndent()
				items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), "", GetString(1777958), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
				panel.EndIndent()
				items(ConstantHashValue(191)) = panel.BuildLabelA()
				items(ConstantHashValue(98)) = panel.BuildLabelC()
				items(ConstantHashValue(708)) = panel.FormatDefault()
				items(ConstantHashValue(678)) = panel.BuildLabelB()
				leftPos = ConstantHashValue(146)
				rightPos = ConstantHashValue(199)
				itemWidth = ConstantHashValue(206)
				items(ConstantHashValue(309)) = panel.TextHeadingC()
				panel.SavePage()
				items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1801997), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1791557), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1789953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1909558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1777944), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)

				' BackupPage opens the second title group, and the RestoreBackup below closes it.
				panel.BackupPage(ConstantHashValue(1) <> 0)
				panel.RestorePage()
				' The row height set here applies only to the rightPos titles. It is put back to
				' ConstantHashValue(0) after RestoreBackup.
				panel.SetRowHeight(ConstantHashValue(708))
				items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1901086), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
				items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1901060), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
				items(ConstantHashValue(1)) = panel.MakeTitle(GetString(1805147), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
				items(ConstantHashValue(12)) = panel.MakeTitle(GetString(1810095), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
				panel.RestoreBackup(ConstantHashValue(1) <> 0)
				panel.SetRowHeight(ConstantHashValue(0))
				panel.SetRowHeight(ConstantHashValue(0))
				items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1820587))
				items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1850434), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
				PanelLayoutHelper.LayoutPanel(ConstantHashValue(4047), items, panel, ConstantHashValue(218))
				panel.SetColumnRange(ConstantHashValue(149), ConstantHashValue(309))
				items(ConstantHashValue(166)) = panel.TextHeadingE()
				' leftPos changes here from ConstantHashValue(146) to ConstantHashValue(141). In
				' this variant the footers pass leftPos as their last value where the other
				' variants pass ConstantHashValue(0). The titles above used 146, and the footers
				' below use 141.
				leftPos = ConstantHashValue(141)
				items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1801997), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1791557), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1805147), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(249)) = panel.MakeFooter(GetString(1810095), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), leftPos)
				items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1828406))
				' The left margin uses the same ConstantHashValue(141) as the footer position just
				' set.
				panel.SetLeftMargin(ConstantHashValue(141))
				panel.SavePage()
				items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801997), GetString(1802173), ConstantHashValue(224), ConstantHashValue(223))
				items(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1791557), GetString(1791695), ConstantHashValue(225), ConstantHashValue(223))
				items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1907997), GetString(1906100), ConstantHashValue(4024), ConstantHashValue(223))
				items(ConstantHashValue(50)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1789953), GetString(1789956), ConstantHashValue(4025), ConstantHashValue(223))
				items(ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1906137), GetString(1906133), ConstantHashValue(4026), ConstantHashValue(223))
				items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1815147), GetString(1804395), ConstantHashValue(2912), ConstantHashValue(223))
				items(ConstantHashValue(262)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1877694), GetString(1877668), ConstantHashValue(4010), ConstantHashValue(223))
				items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1906663), GetString(1904892), ConstantHashValue(2663), ConstantHashValue(223))

				' This BackupPage pairs with the RestoreBackup after the second button group.
				panel.BackupPage(ConstantHashValue(1) <> 0)

				panel.RestorePage()
				' The row height and left margin set here apply to the second button group. The
				' row height is set back to ConstantHashValue(0) before Return.
				panel.SetRowHeight(ConstantHashValue(136))
				panel.SetLeftMargin(ConstantHashValue(338))
				items(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1901060), GetString(1905135), ConstantHashValue(2911), ConstantHashValue(223))
				items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805147), GetString(1805230), ConstantHashValue(2913), ConstantHashValue(223))
				items(ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805217), GetString(1803327), ConstantHashValue(2914), ConstantHashValue(223))
				items(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803418), GetString(1803327), ConstantHashValue(2914), ConstantHashValue(223))
				items(ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803512), GetString(1803506), ConstantHashValue(4016), ConstantHashValue(223))
				items(ConstantHashValue(49)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803472), GetString(1809884), ConstantHashValue(4017), ConstantHashValue(223))
				items(ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1809864), GetString(1802173), ConstantHashValue(224), ConstantHashValue(223))

				panel.RestoreBackup(ConstantHashValue(1) <> 0)
				panel.SetRowHeight(ConstantHashValue(0))
				Return

			' Like the ConstantHashValue(2354) variant, this one runs its steps through a dispatch
			' loop. Its item set is close to that of the ConstantHashValue(1544) variant.
			Case ConstantHashValue(1759)
				' As in the other stepped variant, these locals start at zero or Nothing and each
				' is set in one step. Steps that read buttonX, buttonY, leftPos, rightPos,
				' itemWidth, tipText or noteText must run after the step that assigns them. The
				' title, footer and tool-button steps all depend on this.
				Dim buttonX, buttonY As Integer
				Dim tipText, noteText As String
				Dim leftPos, rightPos, itemWidth As Integer
				Dim linkText, captionText, headingText, labelText As String
				Dim stage As Integer
				title = GetString(1759409)
				stage = ConstantTable.SelectConstant(172)
				' Same dispatch scheme as the ConstantHashValue(2354) variant, but the key is
				' ConstantHashValue(49) and the start comes from
				' ConstantTable.SelectConstant(172). Each stored literal only means something
				' together with this key. A step that wants Case L next must store L Xor
				' ConstantHashValue(49).
				Do
					stage = stage Xor ConstantHashValue(49)
					Select Case stage
						Case -179
							items(ConstantHashValue(147)) = panel.BuildRangeButton(CType(ConstantHashValue(113), _RangeType), GetString(1912335), GetString(1839697), ConstantHashValue(2179), ConstantHashValue(1456))
							items(ConstantHashValue(119)) = panel.BuildRangeButton(CType(ConstantHashValue(113), _RangeType), GetString(1912421), GetString(1839697), ConstantHashValue(2179), ConstantHashValue(1569))
							items(ConstantHashValue(111)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1912544), GetString(1781465), ConstantHashValue(1442), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							linkText = panel.GetText(GetString(1912522), "")
							items(ConstantHashValue(258)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1889458), ConstantHashValue(0), ConstantHashValue(4021), ConstantHashValue(4022), linkText, ConstantHashValue(353))
							stage = -8
						Case -178
							items(ConstantHashValue(203)) = panel.MakeFooter(GetString(1805147), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(249)) = panel.MakeFooter(GetString(1810095), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(1000)) = panel.FormatPlain(GetString(1828406))
							panel.SavePage()
							items(ConstantHashValue(59)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1801997), GetString(1802173), ConstantHashValue(224), ConstantHashValue(223))
							stage = -4
						Case -177
							items(ConstantHashValue(52)) = panel.FormatRaw(GetString(1928239))
							items(ConstantHashValue(420)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX - ConstantHashValue(3), ConstantHashValue(2198))
							captionText = GetString(1926687)
							items(ConstantHashValue(46)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1927064), ConstantHashValue(0), ConstantHashValue(4048), ConstantHashValue(1408), captionText, ConstantHashValue(353))
							items(ConstantHashValue(118)) = panel.BuildRangeButton(CType(ConstantHashValue(158), _RangeType), GetString(1927166), GetString(1777958), ConstantHashValue(194), ConstantHashValue(1441))
							stage = -13
						Case -176
							items(ConstantHashValue(2)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1873101), ConstantHashValue(0), ConstantHashValue(4000), ConstantHashValue(4001), tipText, ConstantHashValue(1290))
							items(ConstantHashValue(198)) = panel.BuildRangeButtonText(CType(ConstantHashValue(887), _RangeType), GetString(1873199), GetString(1873152), ConstantHashValue(2897), ConstantHashValue(1940), "", ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(8)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1781238), GetString(1781266), ConstantHashValue(4002), ConstantHashValue(1943), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(104)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1910879), GetString(1781465), ConstantHashValue(4003), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(116)) = panel.FormatPlain(GetString(1781445))
							stage = -28
						Case -175
							items(ConstantHashValue(309)) = panel.TextHeadingC()
							panel.SavePage()
							items(ConstantHashValue(3)) = panel.MakeTitle(GetString(1801997), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(48)) = panel.MakeTitle(GetString(1791557), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(64)) = panel.MakeTitle(GetString(1789953), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							stage = -9
						Case -174
							items(ConstantHashValue(11)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803418), GetString(1803327), ConstantHashValue(2914), ConstantHashValue(223))
							items(ConstantHashValue(526)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803512), GetString(1803506), ConstantHashValue(4016), ConstantHashValue(223))
							items(ConstantHashValue(49)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1803472), GetString(1809884), ConstantHashValue(4017), ConstantHashValue(223))
							items(ConstantHashValue(261)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1809864), GetString(1802173), ConstantHashValue(224), ConstantHashValue(223))
							panel.RestoreBackup(ConstantHashValue(1) <> 0)
							stage = -50
						Case -173
							items(ConstantHashValue(170)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1912581), GetString(1912367), ConstantHashValue(175), ConstantHashValue(1571), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(103)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1912651), GetString(1781465), ConstantHashValue(1579), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(19)) = panel.FormatPlain(GetString(1868211))
							items(ConstantHashValue(631)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX, ConstantHashValue(1936))
							' tipText is read by the ConstantHashValue(4000) button in the
							' following stage.
							tipText = panel.GetText(GetString(1868306), "")
							stage = -5
						Case -172
							items(ConstantHashValue(523)) = panel.FormatPlain(GetString(1862660))
							items(ConstantHashValue(238)) = panel.FormatPlain(GetString(1866426))
							items(ConstantHashValue(9)) = panel.BuildRangeButton(CType(ConstantHashValue(3), _RangeType), GetString(1801997), GetString(1858827), ConstantHashValue(174), ConstantHashValue(175))
							items(ConstantHashValue(112)) = panel.BuildRangeButton(CType(ConstantHashValue(4), _RangeType), GetString(1791557), GetString(1848150), ConstantHashValue(43), ConstantHashValue(3998))
							' buttonX is read by the tool buttons in several later stages, some of
							' them at an offset of ConstantHashValue(3).
							buttonX = ConstantHashValue(1232)
							stage = -11
						Case -171
							panel.SetColumnRange(ConstantHashValue(85), ConstantHashValue(1309))
							items(ConstantHashValue(245)) = panel.FormatPlain(GetString(1858816))
							items(ConstantHashValue(681)) = panel.BuildLabelTextBasic(GetString(1877442), ConstantHashValue(1), ConstantHashValue(2038))
							items(ConstantHashValue(633)) = panel.BuildLabelTextBasic(GetString(1877548), ConstantHashValue(0), ConstantHashValue(2038))
							items(ConstantHashValue(30)) = panel.BuildLabelTextSimple(GetString(1804397), ConstantHashValue(1), ConstantHashValue(2210), panel.GetText(GetString(1804368), ""))
							stage = -12
						Case -170
							items(ConstantHashValue(708)) = panel.FormatDefault()
							items(ConstantHashValue(678)) = panel.BuildLabelB()
							' These values feed every MakeTitle and MakeFooter call in this
							' variant. The title and footer stages must run after this one.
							leftPos = ConstantHashValue(146)
							rightPos = ConstantHashValue(199)
							itemWidth = ConstantHashValue(206)
							stage = -6
						Case -169
							items(ConstantHashValue(117)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1791557), GetString(1791695), ConstantHashValue(225), ConstantHashValue(223))
							items(ConstantHashValue(115)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1907997), GetString(1906100), ConstantHashValue(4024), ConstantHashValue(223))
							items(ConstantHashValue(50)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1789953), GetString(1789956), ConstantHashValue(4025), ConstantHashValue(223))
							items(ConstantHashValue(218)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1906137), GetString(1906133), ConstantHashValue(4026), ConstantHashValue(223))
							items(ConstantHashValue(54)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1815147), GetString(1804395), ConstantHashValue(2912), ConstantHashValue(223))
							stage = -10
						Case -168
							items(ConstantHashValue(44)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1932606), GetString(1777958), ConstantHashValue(4002), ConstantHashValue(1410), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(768)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1932556), GetString(1781465), ConstantHashValue(1439), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(16)) = panel.FormatRaw(GetString(1932692))
							items(ConstantHashValue(27)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX - ConstantHashValue(3), ConstantHashValue(2198))
							items(ConstantHashValue(108)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(1932769), ConstantHashValue(0), ConstantHashValue(4049), ConstantHashValue(1595), GetString(1932839), ConstantHashValue(353), ConstantHashValue(0), ConstantHashValue(0))
							stage = -49
						Case -167
							panel.SetColumnRange(ConstantHashValue(149), ConstantHashValue(309))
							items(ConstantHashValue(166)) = panel.TextHeadingE()
							panel.SavePage()
							items(ConstantHashValue(24)) = panel.MakeFooter(GetString(1801997), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(41)) = panel.MakeFooter(GetString(1791557), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(219), itemWidth, ConstantHashValue(0), leftPos)
							stage = -27
						Case -166
							panel.SetLeftMargin(ConstantHashValue(338))
							items(ConstantHashValue(58)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1932901), GetString(1932901), ConstantHashValue(4052), ConstantHashValue(223))
							items(ConstantHashValue(51)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1901060), GetString(1933119), ConstantHashValue(2911), ConstantHashValue(223))
							items(ConstantHashValue(60)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805147), GetString(1805230), ConstantHashValue(2913), ConstantHashValue(223))
							items(ConstantHashValue(527)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1805217), GetString(1803327), ConstantHashValue(2914), ConstantHashValue(223))
							stage = -7
						Case -165
							items(ConstantHashValue(18)) = panel.MakeTitle(GetString(1901086), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							items(ConstantHashValue(121)) = panel.MakeTitle(GetString(1901060), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							items(ConstantHashValue(1)) = panel.MakeTitle(GetString(1805147), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							items(ConstantHashValue(12)) = panel.MakeTitle(GetString(1810095), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), rightPos)
							panel.RestoreBackup(ConstantHashValue(1) <> 0)
							stage = -55
						Case -164
							items(ConstantHashValue(26)) = panel.MakeTitle(GetString(1909558), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							items(ConstantHashValue(4)) = panel.MakeTitle(GetString(1777944), ConstantHashValue(15), ConstantHashValue(210), ConstantHashValue(211), itemWidth, ConstantHashValue(0), leftPos)
							' This BackupPage pairs with the RestoreBackup in the rightPos title
							' stage.
							panel.BackupPage(ConstantHashValue(1) <> 0)
							panel.RestorePage()
							panel.SetRowHeight(ConstantHashValue(708))
							' The next stage here comes from ComputeSelectorCode(106) rather than
							' a literal. It is still XORed with ConstantHashValue(49) at the top
							' of the loop.
							stage = PASS_2025.ShapeFrm2.ComputeSelectorCode(106)
						Case -163
							items(ConstantHashValue(262)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1877694), GetString(1931604), ConstantHashValue(4010), ConstantHashValue(223))
							items(ConstantHashValue(55)) = panel.BuildButtonBasic(CType(ConstantHashValue(7), _ButtonType), GetString(1931588), GetString(1931588), ConstantHashValue(4051), ConstantHashValue(223))
							' This BackupPage pairs with the RestoreBackup in the stage that ends
							' the second button group.
							panel.BackupPage(ConstantHashValue(1) <> 0)
							panel.RestorePage()
							panel.SetRowHeight(ConstantHashValue(71))
							stage = -15
						Case -162
							' buttonY is assigned only here and read only by the loader calls in a
							' later stage.
							buttonY = ConstantHashValue(212)
							items(ConstantHashValue(107)) = panel.FormatPlain(GetString(1890930))
							items(ConstantHashValue(113)) = panel.FormatPlain(GetString(1890886))
							items(ConstantHashValue(173)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX, ConstantHashValue(1936))
							items(ConstantHashValue(810)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX, ConstantHashValue(1936))
							stage = -54
						Case -161
							panel.BeginIndent()
							items(ConstantHashValue(271)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), "", GetString(1777958), ConstantHashValue(2036), ConstantHashValue(2211), "", ConstantHashValue(206), ConstantHashValue(659), ConstantHashValue(1))
							panel.EndIndent()
							items(ConstantHashValue(191)) = panel.BuildLabelA()
							items(ConstantHashValue(98)) = panel.BuildLabelC()
							stage = -3
						' This is the only allocation of items in this variant, and it discards
						' the caller's array. It must run before every step that writes into
						' items. Unlike the other variants, this step calls SetPageVisibility,
						' which takes no third value, instead of SetupPage.
						Case -160
							lastIndex = ConstantHashValue(708)
							ReDim items(lastIndex + ConstantHashValue(1) - 1)
							panel.SetPageVisibility(ConstantHashValue(353), ConstantHashValue(160), ConstantHashValue(1) <> 0)
							headingText = panel.GetText(GetString(1890442), "")
							items(ConstantHashValue(1880)) = panel.FormatCellWithValue(ConstantHashValue(1), ConstantHashValue(3996), headingText, ConstantHashValue(85))
							stage = -1
						Case -159
							items(ConstantHashValue(23)) = panel.BuildButtonWithHeight(CType(ConstantHashValue(7), _ButtonType), GetString(1891248), GetString(1873152), ConstantHashValue(454), ConstantHashValue(1559), ConstantHashValue(149))
							labelText = panel.GetText(GetString(1889398), "")
							items(ConstantHashValue(21)) = panel.BuildTypedButtonHeight(CType(ConstantHashValue(1), _ButtonType), GetString(1889458), ConstantHashValue(0), ConstantHashValue(4020), ConstantHashValue(1246), labelText, ConstantHashValue(316))
							items(ConstantHashValue(110)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1889608), GetString(1890187), ConstantHashValue(175), ConstantHashValue(1589), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(213)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1912266), GetString(1912367), ConstantHashValue(175), ConstantHashValue(1458), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
							stage = -26
						Case -158
							panel.SetRowHeight(ConstantHashValue(0))
							panel.SetRowHeight(ConstantHashValue(0))
							items(ConstantHashValue(1009)) = panel.FormatPlain(GetString(1820587))
							items(ConstantHashValue(236)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(12), _ButtonType), GetString(1850434), "", ConstantHashValue(216), ConstantHashValue(187), ConstantHashValue(0), ConstantHashValue(141))
							PanelLayoutHelper.LayoutPanel(ConstantHashValue(4050), items, panel, ConstantHashValue(218))
							stage = -14
						Case -157
							items(ConstantHashValue(146)) = panel.BuildTypedButtonSimple(CType(ConstantHashValue(1), _ButtonType), GetString(1909168), ConstantHashValue(0), ConstantHashValue(2899), ConstantHashValue(1587), noteText, ConstantHashValue(353), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(248)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1909157), GetString(1909227), ConstantHashValue(2900), ConstantHashValue(1553), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(251)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1909206), GetString(1781465), ConstantHashValue(1551), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							' buttonX and buttonY are assigned in two earlier stages. The loader
							' calls read whatever those stages left, or zero if they have not run
							' yet.
							ButtonSetLoader.BuildButtons(items, panel, buttonX, buttonY)
							ButtonSetLoader.BuildSecondaryButtons(items, panel, buttonX, buttonY)
							stage = -2
						Case -156
							items(ConstantHashValue(109)) = panel.BuildButtonSimple(CType(ConstantHashValue(7), _ButtonType), GetString(1932256), GetString(1910397), ConstantHashValue(175), ConstantHashValue(1348), "", ConstantHashValue(160), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(114)) = panel.BuildSpacedButtonSimple(CType(ConstantHashValue(0), _ButtonType), GetString(1930352), GetString(1781465), ConstantHashValue(1598), ConstantHashValue(0), ConstantHashValue(0), ConstantHashValue(0))
							items(ConstantHashValue(53)) = panel.FormatRaw(GetString(1908993))
							items(ConstantHashValue(214)) = panel.BuildToolButton(CType(ConstantHashValue(1), _ToolButton), buttonX - ConstantHashValue(3), ConstantHashValue(2198))
							' noteText is read by the ConstantHashValue(2899) button in the next
							' stage. If that stage ran first it would get Nothing.
							noteText = panel.GetText(GetString(1909096), "")
							stage = -56
						' This is the only exit from this loop. It sets the row height back to
						' ConstantHashValue(0) before returning.
						Case -155
							panel.SetRowHeight(ConstantHashValue(0))
							Return
						' A value that matches no Case restarts the loop from
						' ConstantTable.SelectConstant(172), the same start used before the loop.
						Case Else
							stage = ConstantTable.SelectConstant(172)
					End Select
				Loop

			' An unrecognised selector returns without touching any ByRef argument. Title,
			' lastIndex and items keep what the caller passed.
			Case Else
				Return
		End Select
	End Sub
End Module
