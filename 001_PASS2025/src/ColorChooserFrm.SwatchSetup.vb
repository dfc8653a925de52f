' Builds the three groups of color swatches on the chooser form: a fixed grid of basic colors, a
' row of recent colors and a row of custom colors. Each initializer sizes a form-level array and
' fills it with designer swatch controls at slots given by ConstantTable2 keys. It then gives each
' swatch a back color, attaches one shared Click, DoubleClick, MouseEnter and MouseLeave handler
' set to every swatch in the group, and lays a transparent outlined bitmap over some of them.
' Basic colors are computed here through ColorConverter.HslToColor into the parallel BasicColors
' array, while recent and custom colors are read as packed ARGB integers from GlobalState.VM.
' InitRecentColorBoxes has to run before InitCustomColorBoxes, because the custom outline bitmap
' is sized from the first recent swatch.
Partial Class ColorChooserFrm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Pairs each basic swatch control with a color, wires its mouse handlers, outlines the row 10
    ''' swatches and moves the row 11 swatches sideways. BasicColorsPB and BasicColors are filled
    ''' with the same keys in the same row order, so one index names both a control and its color; a
    ''' key used on one side must also be used on the other. Handlers are added with AddHandler on
    ''' each call, so the method is meant to run once per form; a second call would attach every
    ''' handler again and each event would reach its handler twice.
    ''' </summary>
    Private Sub InitBasicColorBoxes()
        ' One transparent bitmap with a black outline; the same instance becomes the Image of
        ' every row 10 swatch, so it must stay alive while any of them shows it.
        Dim ms As Bitmap
        Dim p As Pen

        ' ReDim with an upper bound of ConstantHashValue(166) - 1 gives indices 0 through that
        ' bound, that is ConstantHashValue(166) elements. Every key used below must return a value
        ' inside that range or the assignment throws IndexOutOfRangeException, and slots never
        ' assigned stay Nothing.
        ReDim BasicColorsPB(ConstantTable2.ConstantHashValue(166) - 1)

        '
        'row 1
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(1)) = Me.ColorSwatch1
        ' Control names do not follow slot order (ColorSwatch4 is placed before ColorSwatch3,
        ' ColorSwatch8 before ColorSwatch7), so when replacing a swatch, match it by the key
        ' passed to ConstantHashValue, not by the number in its name. Each row's eight keys
        ' reappear in the same order in the matching BasicColors row further down.
        BasicColorsPB(ConstantTable2.ConstantHashValue(2)) = Me.ColorSwatch2
        BasicColorsPB(ConstantTable2.ConstantHashValue(12)) = Me.ColorSwatch4
        BasicColorsPB(ConstantTable2.ConstantHashValue(7)) = Me.ColorSwatch3
        BasicColorsPB(ConstantTable2.ConstantHashValue(15)) = Me.ColorSwatch8
        BasicColorsPB(ConstantTable2.ConstantHashValue(8)) = Me.ColorSwatch7
        BasicColorsPB(ConstantTable2.ConstantHashValue(6)) = Me.ColorSwatch6
        BasicColorsPB(ConstantTable2.ConstantHashValue(24)) = Me.ColorSwatch5

        '
        'row 2
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(25)) = Me.ColorSwatch16
        ' Row 2 pairs its keys with controls whose names count down from ColorSwatch16 to
        ' ColorSwatch9; where a control sits on the form comes from the designer, not from this
        ' array, except for the row 11 swatches moved at the end of the method.
        BasicColorsPB(ConstantTable2.ConstantHashValue(4)) = Me.ColorSwatch15
        BasicColorsPB(ConstantTable2.ConstantHashValue(3)) = Me.ColorSwatch14
        BasicColorsPB(ConstantTable2.ConstantHashValue(31)) = Me.ColorSwatch13
        BasicColorsPB(ConstantTable2.ConstantHashValue(48)) = Me.ColorSwatch12
        BasicColorsPB(ConstantTable2.ConstantHashValue(18)) = Me.ColorSwatch11
        BasicColorsPB(ConstantTable2.ConstantHashValue(67)) = Me.ColorSwatch10
        BasicColorsPB(ConstantTable2.ConstantHashValue(26)) = Me.ColorSwatch9

        '
        'row 3
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(68)) = Me.ColorSwatch32
        BasicColorsPB(ConstantTable2.ConstantHashValue(64)) = Me.ColorSwatch31
        BasicColorsPB(ConstantTable2.ConstantHashValue(121)) = Me.ColorSwatch30
        BasicColorsPB(ConstantTable2.ConstantHashValue(65)) = Me.ColorSwatch29
        BasicColorsPB(ConstantTable2.ConstantHashValue(41)) = Me.ColorSwatch28
        BasicColorsPB(ConstantTable2.ConstantHashValue(120)) = Me.ColorSwatch27
        BasicColorsPB(ConstantTable2.ConstantHashValue(86)) = Me.ColorSwatch26
        BasicColorsPB(ConstantTable2.ConstantHashValue(87)) = Me.ColorSwatch25

        '
        'row 4
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(88)) = Me.ColorSwatch24
        BasicColorsPB(ConstantTable2.ConstantHashValue(66)) = Me.ColorSwatch23
        BasicColorsPB(ConstantTable2.ConstantHashValue(458)) = Me.ColorSwatch22
        BasicColorsPB(ConstantTable2.ConstantHashValue(30)) = Me.ColorSwatch21
        BasicColorsPB(ConstantTable2.ConstantHashValue(102)) = Me.ColorSwatch20
        BasicColorsPB(ConstantTable2.ConstantHashValue(107)) = Me.ColorSwatch19
        BasicColorsPB(ConstantTable2.ConstantHashValue(9)) = Me.ColorSwatch18
        BasicColorsPB(ConstantTable2.ConstantHashValue(112)) = Me.ColorSwatch17

        '
        'row 5
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(10)) = Me.ColorSwatch262
        ' From row 5 on, the control names carry extra digits (ColorSwatch262, ColorSwatch252 and
        ' so on); they are used as they stand, and each must exist on the form for the assignment
        ' to compile.
        BasicColorsPB(ConstantTable2.ConstantHashValue(113)) = Me.ColorSwatch252
        BasicColorsPB(ConstantTable2.ConstantHashValue(19)) = Me.ColorSwatch242
        BasicColorsPB(ConstantTable2.ConstantHashValue(20)) = Me.ColorSwatch232
        BasicColorsPB(ConstantTable2.ConstantHashValue(22)) = Me.ColorSwatch222
        BasicColorsPB(ConstantTable2.ConstantHashValue(23)) = Me.ColorSwatch212
        BasicColorsPB(ConstantTable2.ConstantHashValue(21)) = Me.ColorSwatch202
        BasicColorsPB(ConstantTable2.ConstantHashValue(147)) = Me.ColorSwatch192

        '
        'row 6
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(110)) = Me.ColorSwatch182
        BasicColorsPB(ConstantTable2.ConstantHashValue(213)) = Me.ColorSwatch172
        BasicColorsPB(ConstantTable2.ConstantHashValue(111)) = Me.ColorSwatch162
        BasicColorsPB(ConstantTable2.ConstantHashValue(118)) = Me.ColorSwatch152
        BasicColorsPB(ConstantTable2.ConstantHashValue(108)) = Me.ColorSwatch142
        BasicColorsPB(ConstantTable2.ConstantHashValue(109)) = Me.ColorSwatch132
        BasicColorsPB(ConstantTable2.ConstantHashValue(27)) = Me.ColorSwatch122
        BasicColorsPB(ConstantTable2.ConstantHashValue(114)) = Me.ColorSwatch112

        '
        'row 7
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(119)) = Me.ColorSwatch102
        BasicColorsPB(ConstantTable2.ConstantHashValue(32)) = Me.ColorSwatch92
        BasicColorsPB(ConstantTable2.ConstantHashValue(33)) = Me.ColorSwatch82
        BasicColorsPB(ConstantTable2.ConstantHashValue(94)) = Me.ColorSwatch72
        BasicColorsPB(ConstantTable2.ConstantHashValue(5)) = Me.ColorSwatch62
        BasicColorsPB(ConstantTable2.ConstantHashValue(97)) = Me.ColorSwatch52
        BasicColorsPB(ConstantTable2.ConstantHashValue(95)) = Me.ColorSwatch42
        BasicColorsPB(ConstantTable2.ConstantHashValue(258)) = Me.ColorSwatch39

        '
        'row 8
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(170)) = Me.ColorSwatch210
        BasicColorsPB(ConstantTable2.ConstantHashValue(103)) = Me.ColorSwatch110
        BasicColorsPB(ConstantTable2.ConstantHashValue(101)) = Me.ColorSwatch38
        BasicColorsPB(ConstantTable2.ConstantHashValue(206)) = Me.ColorSwatch37
        BasicColorsPB(ConstantTable2.ConstantHashValue(648)) = Me.ColorSwatch36
        BasicColorsPB(ConstantTable2.ConstantHashValue(90)) = Me.ColorSwatch35
        BasicColorsPB(ConstantTable2.ConstantHashValue(91)) = Me.ColorSwatch34
        BasicColorsPB(ConstantTable2.ConstantHashValue(92)) = Me.ColorSwatch33

        '
        ' row 9
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(146)) = Me.ColorSwatch50
        BasicColorsPB(ConstantTable2.ConstantHashValue(248)) = Me.ColorSwatch49
        BasicColorsPB(ConstantTable2.ConstantHashValue(251)) = Me.ColorSwatch48
        BasicColorsPB(ConstantTable2.ConstantHashValue(214)) = Me.ColorSwatch47
        BasicColorsPB(ConstantTable2.ConstantHashValue(279)) = Me.ColorSwatch46
        BasicColorsPB(ConstantTable2.ConstantHashValue(89)) = Me.ColorSwatch45
        BasicColorsPB(ConstantTable2.ConstantHashValue(93)) = Me.ColorSwatch44
        BasicColorsPB(ConstantTable2.ConstantHashValue(96)) = Me.ColorSwatch43

        '
        ' row 10
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(356)) = Me.ColorSwatch422
        ' Row 10 spans the slots keyed 356 through 141, and these two keys are also the bounds of
        ' the outline loop near the end. That loop visits every index between their two values, so
        ' each of those slots must hold a control.
        BasicColorsPB(ConstantTable2.ConstantHashValue(198)) = Me.ColorSwatch41
        BasicColorsPB(ConstantTable2.ConstantHashValue(199)) = Me.ColorSwatch40
        BasicColorsPB(ConstantTable2.ConstantHashValue(221)) = Me.ColorSwatch392
        BasicColorsPB(ConstantTable2.ConstantHashValue(249)) = Me.ColorSwatch382
        BasicColorsPB(ConstantTable2.ConstantHashValue(1326)) = Me.ColorSwatch372
        BasicColorsPB(ConstantTable2.ConstantHashValue(1358)) = Me.ColorSwatch362
        BasicColorsPB(ConstantTable2.ConstantHashValue(141)) = Me.ColorSwatch352

        '
        ' row 11
        '
        BasicColorsPB(ConstantTable2.ConstantHashValue(967)) = Me.ColorSwatch342
        ' Row 11 spans the slots keyed 967 through 164; the last loop of the method recomputes
        ' their Left, placing each just right of the swatch ConstantHashValue(24) slots earlier in
        ' the array.
        BasicColorsPB(ConstantTable2.ConstantHashValue(1194)) = Me.ColorSwatch332
        BasicColorsPB(ConstantTable2.ConstantHashValue(252)) = Me.ColorSwatch322
        BasicColorsPB(ConstantTable2.ConstantHashValue(644)) = Me.ColorSwatch312
        BasicColorsPB(ConstantTable2.ConstantHashValue(203)) = Me.ColorSwatch302
        BasicColorsPB(ConstantTable2.ConstantHashValue(204)) = Me.ColorSwatch292
        BasicColorsPB(ConstantTable2.ConstantHashValue(821)) = Me.ColorSwatch282
        BasicColorsPB(ConstantTable2.ConstantHashValue(164)) = Me.ColorSwatch272

        ' Sized with the same bound as BasicColorsPB so that the index of a control also indexes
        ' its color in the copy loop below.
        ReDim BasicColors(ConstantTable2.ConstantHashValue(166) - 1)

        'row 1
        BasicColors(ConstantTable2.ConstantHashValue(1)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        ' Each call builds one color from three ConstantKeyValue entries. In rows 1 to 9 the first
        ' argument is fixed for the whole row and the second is always ConstantKeyValue(270). The
        ' third walks the same column sequence (keys 363, 364, 365, 366, 367, 368, 6, 369), so a
        ' column shares its third argument across those rows and a row shares its first.
        BasicColors(ConstantTable2.ConstantHashValue(2)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(12)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(7)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(15)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(8)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        ' The slot key and the third color key are both 6 here, but they go to different members,
        ' ConstantHashValue and ConstantKeyValue, so equal numbers on the two sides need not give
        ' related values.
        BasicColors(ConstantTable2.ConstantHashValue(6)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(24)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 2
        BasicColors(ConstantTable2.ConstantHashValue(25)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        ' Row 2 differs from row 1 only in the first argument, ConstantKeyValue(170) instead of
        ' ConstantKeyValue(5); changing one column across rows 1 to 9 means editing the same third
        ' key in nine places.
        BasicColors(ConstantTable2.ConstantHashValue(4)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(3)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(31)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(48)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(18)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        BasicColors(ConstantTable2.ConstantHashValue(67)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(26)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(170), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 3
        BasicColors(ConstantTable2.ConstantHashValue(68)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        BasicColors(ConstantTable2.ConstantHashValue(64)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(121)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(65)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(41)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(120)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        BasicColors(ConstantTable2.ConstantHashValue(86)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(87)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(370), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 4
        BasicColors(ConstantTable2.ConstantHashValue(88)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        BasicColors(ConstantTable2.ConstantHashValue(66)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(458)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(30)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(102)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(107)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        BasicColors(ConstantTable2.ConstantHashValue(9)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(112)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(172), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 5
        BasicColors(ConstantTable2.ConstantHashValue(10)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        BasicColors(ConstantTable2.ConstantHashValue(113)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(19)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(20)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(22)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(23)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        BasicColors(ConstantTable2.ConstantHashValue(21)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(147)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(371), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 6
        BasicColors(ConstantTable2.ConstantHashValue(110)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        BasicColors(ConstantTable2.ConstantHashValue(213)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(111)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(118)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(108)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(109)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        BasicColors(ConstantTable2.ConstantHashValue(27)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(114)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(372), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 7
        BasicColors(ConstantTable2.ConstantHashValue(119)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        BasicColors(ConstantTable2.ConstantHashValue(32)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(33)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(94)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(5)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(97)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        BasicColors(ConstantTable2.ConstantHashValue(95)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(258)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(373), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 8
        BasicColors(ConstantTable2.ConstantHashValue(170)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        BasicColors(ConstantTable2.ConstantHashValue(103)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(101)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(206)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(648)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(90)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        BasicColors(ConstantTable2.ConstantHashValue(91)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(92)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(374), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 9
        BasicColors(ConstantTable2.ConstantHashValue(146)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(363))
        ' Row 9 is the last row built with ConstantKeyValue(270) as the second argument; rows 1 to
        ' 9 take their first argument from keys 5, 170, 370, 172, 371, 372, 373, 374 and 375 in
        ' that order.
        BasicColors(ConstantTable2.ConstantHashValue(248)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(364))
        BasicColors(ConstantTable2.ConstantHashValue(251)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(365))
        BasicColors(ConstantTable2.ConstantHashValue(214)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(366))
        BasicColors(ConstantTable2.ConstantHashValue(279)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(367))
        BasicColors(ConstantTable2.ConstantHashValue(89)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(368))
        BasicColors(ConstantTable2.ConstantHashValue(93)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(6))
        BasicColors(ConstantTable2.ConstantHashValue(96)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(375), ConstantTable2.ConstantKeyValue(270), ConstantTable2.ConstantKeyValue(369))

        'row 10
        BasicColors(ConstantTable2.ConstantHashValue(356)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(270))
        ' Rows 10 and 11 switch pattern: the first two arguments are both ConstantKeyValue(5) and
        ' only the third changes. It takes its own run of keys (270, 376 to 379, 173, 380, 381,
        ' then 382 to 388 and finally 5), so these sixteen colors differ along the third argument
        ' alone.
        BasicColors(ConstantTable2.ConstantHashValue(198)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(376))
        BasicColors(ConstantTable2.ConstantHashValue(199)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(377))
        BasicColors(ConstantTable2.ConstantHashValue(221)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(378))
        BasicColors(ConstantTable2.ConstantHashValue(249)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(379))
        BasicColors(ConstantTable2.ConstantHashValue(1326)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(173))
        BasicColors(ConstantTable2.ConstantHashValue(1358)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(380))
        BasicColors(ConstantTable2.ConstantHashValue(141)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(381))

        'row 11
        BasicColors(ConstantTable2.ConstantHashValue(967)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(382))
        BasicColors(ConstantTable2.ConstantHashValue(1194)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(383))
        BasicColors(ConstantTable2.ConstantHashValue(252)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(384))
        BasicColors(ConstantTable2.ConstantHashValue(644)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(385))
        BasicColors(ConstantTable2.ConstantHashValue(203)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(386))
        BasicColors(ConstantTable2.ConstantHashValue(204)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(387))
        BasicColors(ConstantTable2.ConstantHashValue(821)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(388))
        ' The slot keyed 164 is the upper bound of both the wiring loop and the row 11 layout loop
        ' below, so it has to remain the last slot of row 11.
        BasicColors(ConstantTable2.ConstantHashValue(164)) = ColorConverter.HslToColor(ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(5))

        ' Visits every index from the value of key 1, the first row 1 slot, to the value of key
        ' 164, the last row 11 slot. Every index in that span must hold a control, or the
        ' BackColor assignment raises NullReferenceException.
        For i = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(164)
            ' Copies the computed color onto the control, so after this loop BasicColors and each
            ' swatch's BackColor agree.
            BasicColorsPB(i).BackColor = BasicColors(i)
            With BasicColorsPB(i)
                ' All basic swatches share these four handlers, so inside them the sender argument
                ' is the only way to know which swatch raised the event.
                AddHandler .Click, New EventHandler(AddressOf BasicColorsPB_Click)
                AddHandler .DoubleClick, New EventHandler(AddressOf OnBasicColorsChanged)
                ' MouseEnter and MouseLeave are attached to the same control, so PaintBasicColor
                ' and RefreshBasicColor run in turn as the pointer moves onto and off each swatch.
                AddHandler .MouseEnter, New EventHandler(AddressOf PaintBasicColor)
                AddHandler .MouseLeave, New EventHandler(AddressOf RefreshBasicColor)
            End With
        Next

        ' Sized from the first basic swatch only, so the outline traces a row 10 swatch's edges
        ' only when that swatch has the same width and height.
        ms = New Bitmap(BasicColorsPB(ConstantTable2.ConstantHashValue(1)).Width, BasicColorsPB(ConstantTable2.ConstantHashValue(1)).Height)
        ' Using disposes the Graphics at End Using; the bitmap it drew into is not disposed and
        ' keeps the finished outline.
        Using g As Graphics = Graphics.FromImage(ms)
            ' Pen width comes from ConstantSingleValue(0); the pen is disposed explicitly just
            ' after drawing, inside the Using block.
            p = New Pen(Color.Black, ConstantTable2.ConstantSingleValue(0))
            ' The rectangle starts at the top-left corner, and its width and height are shortened
            ' because DrawRectangle paints its right and bottom lines at x + width and y + height;
            ' without the shortening those two edges would fall outside the bitmap.
            g.DrawRectangle(p, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), BasicColorsPB(ConstantTable2.ConstantHashValue(1)).Width - ConstantTable2.ConstantHashValue(1), BasicColorsPB(ConstantTable2.ConstantHashValue(1)).Height - ConstantTable2.ConstantHashValue(1))
            p.Dispose()
        End Using

        ' Only the row 10 span receives the outline. Image is drawn over BackColor and the rest of
        ' the new bitmap is transparent, so the swatch color still fills the box inside the
        ' border.
        For j = ConstantTable2.ConstantHashValue(356) To ConstantTable2.ConstantHashValue(141)
            ' The same Bitmap object is assigned to every swatch in the span, so drawing into ms
            ' again would change all of them at once.
            BasicColorsPB(j).Image = ms
        Next

        ' Row 11 is laid out in code. Each swatch's Left becomes the Right of the swatch
        ' ConstantHashValue(24) slots earlier, plus ConstantHashValue(1). For example, if that
        ' earlier swatch has Left 10 and Width 15, its Right is 25, and the row 11 swatch moves to
        ' 25 + ConstantHashValue(1). Top is left as the designer set it, and the earlier slot must
        ' already hold a control.
        For k = ConstantTable2.ConstantHashValue(967) To ConstantTable2.ConstantHashValue(164)
            BasicColorsPB(k).Left = BasicColorsPB(k - ConstantTable2.ConstantHashValue(24)).Right + ConstantTable2.ConstantHashValue(1)
        Next
    End Sub

    ''' <summary>
    ''' Fills RecentColorsPB with twenty swatch controls and draws one dark grey outline bitmap. For
    ''' slots from key 1 up to GlobalState.VM.pmaxrecentc, it wires the handlers, loads the stored
    ''' color and attaches the outline. Slots beyond pmaxrecentc keep their designer look and get no
    ''' handlers. Handlers are added on every call, so it is meant to run once.
    ''' </summary>
    Private Sub InitRecentColorBoxes()
        Dim ms As Bitmap = Nothing
        Dim p As Pen

        ' Same size as PicBox in InitCustomColorBoxes. The loop indexes up to pmaxrecentc, so that
        ' value must not pass this upper bound, and every slot from the value of key 1 up to it
        ' must be one of the twenty filled here.
        ReDim RecentColorsPB(ConstantTable2.ConstantHashValue(41) - 1)

        ' Designer names do not follow slot order (ColorSwatch103, 93, 83, 710 and on). The slot
        ' key decides which stored recent color a control shows, because the loop uses the same
        ' index i for RecentColorsPB and RecentColorValues.
        RecentColorsPB(ConstantTable2.ConstantHashValue(1)) = Me.ColorSwatch103
        RecentColorsPB(ConstantTable2.ConstantHashValue(2)) = Me.ColorSwatch93
        RecentColorsPB(ConstantTable2.ConstantHashValue(12)) = Me.ColorSwatch83
        RecentColorsPB(ConstantTable2.ConstantHashValue(7)) = Me.ColorSwatch710
        RecentColorsPB(ConstantTable2.ConstantHashValue(15)) = Me.ColorSwatch610
        RecentColorsPB(ConstantTable2.ConstantHashValue(8)) = Me.ColorSwatch510
        RecentColorsPB(ConstantTable2.ConstantHashValue(6)) = Me.ColorSwatch410
        RecentColorsPB(ConstantTable2.ConstantHashValue(24)) = Me.ColorSwatch310
        RecentColorsPB(ConstantTable2.ConstantHashValue(25)) = Me.ColorSwatch211
        RecentColorsPB(ConstantTable2.ConstantHashValue(4)) = Me.ColorSwatch111
        RecentColorsPB(ConstantTable2.ConstantHashValue(3)) = Me.ColorSwatch80
        RecentColorsPB(ConstantTable2.ConstantHashValue(31)) = Me.ColorSwatch79
        RecentColorsPB(ConstantTable2.ConstantHashValue(48)) = Me.ColorSwatch78
        RecentColorsPB(ConstantTable2.ConstantHashValue(18)) = Me.ColorSwatch77
        RecentColorsPB(ConstantTable2.ConstantHashValue(67)) = Me.ColorSwatch76
        RecentColorsPB(ConstantTable2.ConstantHashValue(26)) = Me.ColorSwatch75
        RecentColorsPB(ConstantTable2.ConstantHashValue(68)) = Me.ColorSwatch74
        RecentColorsPB(ConstantTable2.ConstantHashValue(64)) = Me.ColorSwatch73
        RecentColorsPB(ConstantTable2.ConstantHashValue(121)) = Me.ColorSwatch722
        RecentColorsPB(ConstantTable2.ConstantHashValue(65)) = Me.ColorSwatch71

        ' Outline bitmap for the recent row, sized from its first swatch; unlike the basic row's
        ' it is drawn in DarkGray and attached as BackgroundImage rather than Image.
        ms = New Bitmap(RecentColorsPB(ConstantTable2.ConstantHashValue(1)).Width, RecentColorsPB(ConstantTable2.ConstantHashValue(1)).Height)
        Using g As Graphics = Graphics.FromImage(ms)
            p = New Pen(Color.DarkGray, ConstantTable2.ConstantSingleValue(0))
            g.DrawRectangle(p, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), RecentColorsPB(ConstantTable2.ConstantHashValue(1)).Width - ConstantTable2.ConstantHashValue(1), RecentColorsPB(ConstantTable2.ConstantHashValue(1)).Height - ConstantTable2.ConstantHashValue(1))
            p.Dispose()
        End Using
        ' A VB For loop reads its upper bound once when it starts, so pmaxrecentc is taken as it
        ' stands at this call; if it is below the starting index, no swatch is wired.
        For i = ConstantTable2.ConstantHashValue(1) To GlobalState.VM.pmaxrecentc
            With RecentColorsPB(i)
                AddHandler .Click, New EventHandler(AddressOf RecentColorsPB_Click)
                AddHandler .DoubleClick, New EventHandler(AddressOf OnRecentColorsChanged)
                AddHandler .MouseEnter, New EventHandler(AddressOf PaintRecentColor)
                AddHandler .MouseLeave, New EventHandler(AddressOf PaintRecentColorHover)
                ' Color.FromArgb with one Integer takes alpha from the top byte and red, green and
                ' blue from the lower three, so a stored value whose alpha byte is 0 gives a
                ' transparent BackColor. RecentColorValues must have an element at every index the
                ' loop reaches.
                .BackColor = Color.FromArgb(GlobalState.VM.RecentColorValues(i))
                ' A BackgroundImage that is transparent except for its outline lets BackColor show
                ' inside the border; every wired recent swatch shares this one bitmap.
                .BackgroundImage = ms
            End With
        Next
    End Sub

    ''' <summary>
    ''' Does for the custom-color row what InitRecentColorBoxes does for the recent row. PicBox gets
    ''' twenty designer swatches; slots up to GlobalState.VM.pmaxcustomc get the four-event wiring
    ''' with the custom handlers, colors from GlobalState.VM.CustomColorValues and a shared outline
    ''' bitmap.
    ''' </summary>
    Private Sub InitCustomColorBoxes()
        Dim ms As Bitmap = Nothing
        Dim p As Pen

        ' PicBox shares its bound with RecentColorsPB, so pmaxcustomc has the same ceiling as
        ' pmaxrecentc.
        ReDim PicBox(ConstantTable2.ConstantHashValue(41) - 1)

        ' Slot order runs from ColorSwatch58 down to ColorSwatch51, then 66 down to 59, then 70
        ' down to 67, with ColorSwatch522 and ColorSwatch622 used as they stand; the index, not
        ' the name, links a control to CustomColorValues.
        PicBox(ConstantTable2.ConstantHashValue(1)) = Me.ColorSwatch58
        PicBox(ConstantTable2.ConstantHashValue(2)) = Me.ColorSwatch57
        PicBox(ConstantTable2.ConstantHashValue(12)) = Me.ColorSwatch56
        PicBox(ConstantTable2.ConstantHashValue(7)) = Me.ColorSwatch55
        PicBox(ConstantTable2.ConstantHashValue(15)) = Me.ColorSwatch54
        PicBox(ConstantTable2.ConstantHashValue(8)) = Me.ColorSwatch53
        PicBox(ConstantTable2.ConstantHashValue(6)) = Me.ColorSwatch522
        PicBox(ConstantTable2.ConstantHashValue(24)) = Me.ColorSwatch51
        PicBox(ConstantTable2.ConstantHashValue(25)) = Me.ColorSwatch66
        PicBox(ConstantTable2.ConstantHashValue(4)) = Me.ColorSwatch65
        PicBox(ConstantTable2.ConstantHashValue(3)) = Me.ColorSwatch64
        PicBox(ConstantTable2.ConstantHashValue(31)) = Me.ColorSwatch63
        PicBox(ConstantTable2.ConstantHashValue(48)) = Me.ColorSwatch622
        PicBox(ConstantTable2.ConstantHashValue(18)) = Me.ColorSwatch61
        PicBox(ConstantTable2.ConstantHashValue(67)) = Me.ColorSwatch60
        PicBox(ConstantTable2.ConstantHashValue(26)) = Me.ColorSwatch59
        PicBox(ConstantTable2.ConstantHashValue(68)) = Me.ColorSwatch70
        PicBox(ConstantTable2.ConstantHashValue(64)) = Me.ColorSwatch69
        PicBox(ConstantTable2.ConstantHashValue(121)) = Me.ColorSwatch68
        PicBox(ConstantTable2.ConstantHashValue(65)) = Me.ColorSwatch67

        ' The size is read from RecentColorsPB, not PicBox, so RecentColorsPB must already be
        ' filled or this raises NullReferenceException. The outline fits custom swatches only
        ' while they match the first recent swatch in size.
        ms = New Bitmap(RecentColorsPB(ConstantTable2.ConstantHashValue(1)).Width, RecentColorsPB(ConstantTable2.ConstantHashValue(1)).Height)
        Using g As Graphics = Graphics.FromImage(ms)
            p = New Pen(Color.DarkGray, ConstantTable2.ConstantSingleValue(0))
            g.DrawRectangle(p, ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0), RecentColorsPB(ConstantTable2.ConstantHashValue(1)).Width - ConstantTable2.ConstantHashValue(1), RecentColorsPB(ConstantTable2.ConstantHashValue(1)).Height - ConstantTable2.ConstantHashValue(1))
            p.Dispose()
        End Using

        ' Slots past pmaxcustomc keep their designer appearance and get no handlers, color or
        ' outline; if pmaxcustomc is below the starting index, nothing is wired.
        For i = ConstantTable2.ConstantHashValue(1) To GlobalState.VM.pmaxcustomc
            With PicBox(i)
                AddHandler .Click, New EventHandler(AddressOf PicBox_Click)
                AddHandler .DoubleClick, New EventHandler(AddressOf OnPicBoxChanged)
                AddHandler .MouseEnter, New EventHandler(AddressOf PaintCustomColor)
                AddHandler .MouseLeave, New EventHandler(AddressOf PaintCustomColorHover)
                ' The same packed-ARGB unpacking as for recent colors; CustomColorValues must have
                ' an element for every index up to pmaxcustomc.
                .BackColor = Color.FromArgb(GlobalState.VM.CustomColorValues(i))
                ' This bitmap is a separate instance from the recent row's, so the two rows'
                ' outlines can be redrawn independently.
                .BackgroundImage = ms
            End With
        Next
    End Sub
End Class
