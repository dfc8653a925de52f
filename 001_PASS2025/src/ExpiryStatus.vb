''' <summary>
''' Sets up shared lookup tables and builds result text for an analysis, all through fields of
''' GlobalState and the OptionSet passed in. SetLayoutMode picks which pair of stored GlobalState
''' values becomes current. FormatExpiryMessage chooses two text lines from the set's Order, some
''' carrying a date from Scale2 or a day count. It then passes the set to UpdateHelper.emj and
''' copies Separator into Template. GetStatusCode maps GlobalState.ajvy to one of three codes, and
''' InitializeTables fills power, number-format and string tables and creates a first States entry
''' when none exists.
''' </summary>
Module ExpiryStatus

    Public Sub SetLayoutMode(ByVal RunAsConsole As Boolean)

        If RunAsConsole Then
            ' Both targets are reassigned in either branch: console mode copies ajwg and ajwd, the
            ' other mode copies ajwf and ajwc, so no value from an earlier call survives.
            GlobalState.ajwe = GlobalState.ajwg : GlobalState.ajwh = GlobalState.ajwd
        Else
            GlobalState.ajwh = GlobalState.ajwc : GlobalState.ajwe = GlobalState.ajwf
        End If

    End Sub

    'Sets the two result text lines for the selected analysis type
    '--------------------------------------------------------------------
    Public Sub FormatExpiryMessage(ByRef POutput_SR As ReportModels.OptionSet)

        ' Select Case takes the first matching case from the top, so if ConstantHashValue(3960)
        ' plus an offset equals one of the literal cases below (1, 8, 9 and so on), the offset
        ' case wins and the literal case is never reached for that Order.
        With POutput_SR

            Select Case .Order

                Case ConstantTable2.ConstantHashValue(3960) + 4

                    .atdo = StringTable.GetString(2503208)
                    .Separator = StringTable.GetString(2503288)

                Case ConstantTable2.ConstantHashValue(3960) + 5

                    .atdo = StringTable.GetString(2492163)
                    .Separator = StringTable.GetString(2492321)

                Case ConstantTable2.ConstantHashValue(3960) + 6

                    .atdo = StringTable.GetString(2490479)
                    .Separator = StringTable.GetString(2490539)

                ' Offsets 1 and 3 share one pair of texts, and every offset case sets both lines
                ' to fixed strings with no date or count.
                Case ConstantTable2.ConstantHashValue(3960) + 1, ConstantTable2.ConstantHashValue(3960) + 3

                    .atdo = StringTable.GetString(2490799)
                    .Separator = StringTable.GetString(2490873)

                Case ConstantTable2.ConstantHashValue(3960) + 0

                    .atdo = StringTable.GetString(2497417)
                    .Separator = StringTable.GetString(2497488)

                Case ConstantTable2.ConstantHashValue(3960) + 2

                    .atdo = StringTable.GetString(2495525)
                    .Separator = StringTable.GetString(2495587)

                ' Orders 1 and 8 leave atdo empty and fill only Separator.
                Case 1

                    .atdo = ""
                    .Separator = StringTable.GetString(2506587)

                Case 8

                    .atdo = "" : .Separator = StringTable.GetString(2506714)

                Case 9, 12

                    Dim DueDateAsDate As Date = Today
                    ' Today.ToOADate gives the day count as a Double, and Scale2 is read as a date
                    ' in the same scale, so the test holds once today is past Scale2 minus the
                    ' ConstantKeyValue(230) window; with Scale2 = 46000 and a window of 30, any
                    ' day after 45970 sets the first line, including days after Scale2 itself.
                    If (DueDateAsDate.ToOADate > .Scale2 - ConstantTable2.ConstantKeyValue(230)) Then
                        ' FromOADate turns Scale2 back into a Date, and ToShortDateString uses the
                        ' current culture's short pattern and drops any time part held in Scale2's
                        ' fraction.
                        .atdo = StringTable.GetString(2504679) & Date.FromOADate(.Scale2).ToShortDateString & StringTable.GetString(2502706)
                    Else
                        .atdo = ""
                    End If

                    ' Separator always carries the date whether or not the window test passed.
                    .Separator = StringTable.GetString(2503132) & Date.FromOADate(.Scale2).ToShortDateString & StringTable.GetString(2502706)

                Case 10

                    Dim DueDateAsDate As Date = Today
                    If (DueDateAsDate.ToOADate > .Scale2 - ConstantTable2.ConstantKeyValue(230)) Then
                        .atdo = StringTable.GetString(2491400) & Date.FromOADate(.Scale2).ToShortDateString & StringTable.GetString(2502706)
                    Else
                        ' Unlike Orders 9 and 12, Order 10 shows a fixed text outside the window
                        ' rather than an empty first line.
                        .atdo = StringTable.GetString(2491617)
                    End If

                    .Separator = StringTable.GetString(2492101) & Date.FromOADate(.Scale2).ToShortDateString & StringTable.GetString(2502706)

                Case 11

                    Dim DueDateAsDate As Date = Today
                    If (DueDateAsDate.ToOADate > .Scale2 - ConstantTable2.ConstantKeyValue(230)) Then
                        .atdo = StringTable.GetString(2492405) & Date.FromOADate(.Scale2).ToShortDateString & StringTable.GetString(2502706)
                    Else
                        ' Order 11 follows the same pattern as Order 10 but with its own strings.
                        .atdo = StringTable.GetString(2490430)
                    End If

                    .Separator = StringTable.GetString(2490386) & Date.FromOADate(.Scale2).ToShortDateString & StringTable.GetString(2502706)

                Case 4, 5

                    'Number of Days
                    .atdy = CInt(.Scale2 - .Margin + ConstantTable2.ConstantKeyValue(0))
                    ' atdy is Scale2 minus Margin plus ConstantKeyValue(0), and CInt rounds halves
                    ' to even, so 46010.5 − 46000 with a zero offset gives 10, not 11; both lines
                    ' show the same atdy.
                    .atdo = StringTable.GetString(2490611) & CStr(.atdy) & StringTable.GetString(2490573)
                    .Separator = StringTable.GetString(2490678) & CStr(.atdy) & StringTable.GetString(2490573)

                Case 0

                    'Number of Days
                    .atdy = CInt(.Scale2 - .Margin + ConstantTable2.ConstantKeyValue(0))
                    ' Order 0 computes the count the same way as Orders 4 and 5 but uses different
                    ' leading strings.
                    .atdo = StringTable.GetString(2490728) & CStr(.atdy) & StringTable.GetString(2490573)
                    .Separator = StringTable.GetString(2490697) & CStr(.atdy) & StringTable.GetString(2490573)

                Case Else

                    ' Any Order not matched above gets one fixed pair of texts.
                    .atdo = StringTable.GetString(2495663) : .Separator = StringTable.GetString(2495781)

            End Select
            'Write Formatted Results

        End With

        ' Template is copied only after emj returns, so it takes Separator as it stands at that
        ' point.
        UpdateHelper.emj(POutput_SR)
        POutput_SR.Template = POutput_SR.Separator

    End Sub

    Public Function GetStatusCode(ByVal Instance As Integer) As Integer

        With GlobalState.ajvy

            ' atdl takes priority over Order; Orders equal to ConstantHashValue(7) or
            ' ConstantHashValue(15) yield the same code as atdl, Order 0 a second code and every
            ' other Order a third.
            If .atdl Then
                GetStatusCode = ConstantTable2.ConstantHashValue(0)
            ElseIf .Order = ConstantTable2.ConstantHashValue(7) Or .Order = ConstantTable2.ConstantHashValue(15) Then
                GetStatusCode = ConstantTable2.ConstantHashValue(0)
            ElseIf .Order = 0 Then
                GetStatusCode = ConstantTable2.ConstantHashValue(1)
            Else
                GetStatusCode = ConstantTable2.ConstantHashValue(2)
            End If

        End With

    End Function

    Public Sub InitializeTables()
        GlobalState.akee = ConstantTable2.ConstantHashValue(24)
        GlobalState.ajte = ConstantTable2.ConstantKeyValue(639)
        GlobalState.ajsw = ConstantTable2.ConstantHashValue(12)
        ' CacheLimit also serves as the inclusive upper bound of the table loop below.
        GlobalState.CacheLimit = ConstantTable2.ConstantHashValue(4)

        ' ReDim's bound is inclusive, so each array holds ConstantHashValue(3) elements, and the
        ' loop to CacheLimit stays in range only while ConstantHashValue(4) is below
        ' ConstantHashValue(3).
        ReDim GlobalState.PowerTable(ConstantTable2.ConstantHashValue(3) - 1)
        ' NumberFormats(i), the pattern for i decimals ("0", "0.0" ...), is read by TextFormatter.FormatValue
        ' over the same 0 .. ConstantHashValue(4) range; nothing else fills it.
        ReDim GlobalState.NumberFormats(ConstantTable2.ConstantHashValue(3) - 1)
        For i As Integer = ConstantTable2.ConstantHashValue(0) To GlobalState.CacheLimit
            ' Each entry is ConstantKeyValue(20) raised to i as a Double, so index 0 is 1 and
            ' index 2 is the base squared.
            GlobalState.PowerTable(i) = ConstantTable2.ConstantKeyValue(20) ^ i
            GlobalState.NumberFormats(i) = TextFormatter.BuildNumberFormat(i, 0)
        Next

        ' ajvj and ajvk are not resized here, so each must already reach index
        ' ConstantHashValue(67); the two receive identical string ids at identical indices.
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2561230)
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2584671) : GlobalState.ajvj(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2585246)
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2585230) : GlobalState.ajvj(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2585448)
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2585434) : GlobalState.ajvj(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2585290)
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2585406) : GlobalState.ajvj(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2579807)
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2574738) : GlobalState.ajvj(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2585184)
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2585160) : GlobalState.ajvj(ConstantTable2.ConstantHashValue(31)) = StringTable.GetString(2585379)
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(48)) = StringTable.GetString(2585357) : GlobalState.ajvj(ConstantTable2.ConstantHashValue(18)) = StringTable.GetString(2579900)
        GlobalState.ajvj(ConstantTable2.ConstantHashValue(67)) = StringTable.GetString(2575879) : GlobalState.ajvj(ConstantTable2.ConstantHashValue(26)) = StringTable.GetString(2574543)

        GlobalState.ajvk(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2561230) : GlobalState.ajvk(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2584671)
        GlobalState.ajvk(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2585246) : GlobalState.ajvk(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2585230)
        GlobalState.ajvk(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2585448) : GlobalState.ajvk(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2585434)
        GlobalState.ajvk(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2585290) : GlobalState.ajvk(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2585406)
        GlobalState.ajvk(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2579807) : GlobalState.ajvk(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2574738)
        GlobalState.ajvk(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2585184) : GlobalState.ajvk(ConstantTable2.ConstantHashValue(3)) = StringTable.GetString(2585160)
        GlobalState.ajvk(ConstantTable2.ConstantHashValue(31)) = StringTable.GetString(2585379) : GlobalState.ajvk(ConstantTable2.ConstantHashValue(48)) = StringTable.GetString(2585357)
        GlobalState.ajvk(ConstantTable2.ConstantHashValue(18)) = StringTable.GetString(2579900) : GlobalState.ajvk(ConstantTable2.ConstantHashValue(67)) = StringTable.GetString(2575879)
        ' This line ends ajvk and starts ajvl, whose index-zero entry is the same string as in the
        ' other two tables.
        GlobalState.ajvk(ConstantTable2.ConstantHashValue(26)) = StringTable.GetString(2574543) : GlobalState.ajvl(ConstantTable2.ConstantHashValue(0)) = StringTable.GetString(2561230)

        ' ajvl fills only eleven indices and, apart from index zero, uses its own string ids.
        GlobalState.ajvl(ConstantTable2.ConstantHashValue(1)) = StringTable.GetString(2585005) : GlobalState.ajvl(ConstantTable2.ConstantHashValue(2)) = StringTable.GetString(2585200)
        GlobalState.ajvl(ConstantTable2.ConstantHashValue(12)) = StringTable.GetString(2579673) : GlobalState.ajvl(ConstantTable2.ConstantHashValue(7)) = StringTable.GetString(2579658)
        GlobalState.ajvl(ConstantTable2.ConstantHashValue(15)) = StringTable.GetString(2578663) : GlobalState.ajvl(ConstantTable2.ConstantHashValue(8)) = StringTable.GetString(2578634)
        GlobalState.ajvl(ConstantTable2.ConstantHashValue(6)) = StringTable.GetString(2585343) : GlobalState.ajvl(ConstantTable2.ConstantHashValue(24)) = StringTable.GetString(2585316)
        GlobalState.ajvl(ConstantTable2.ConstantHashValue(25)) = StringTable.GetString(2585530) : GlobalState.ajvl(ConstantTable2.ConstantHashValue(4)) = StringTable.GetString(2575921)

        AssetBuilder.InitPalette() : AssetBuilder.BuildTileMap()

        ' States is created only while akey is 0, and akey is then set nonzero, so later calls
        ' keep existing States instead of replacing them.
        If GlobalState.akey = 0 Then
            ReDim GlobalState.States(ConstantTable2.ConstantHashValue(1) - 1)
            GlobalState.akey = ConstantTable2.ConstantHashValue(1)
            GlobalState.States(ConstantTable2.ConstantHashValue(0)).NumTests = ConstantTable2.ConstantHashValue(24)
            ' NTest gets NumTests + 1 slots, 0 through NumTests, because the ReDim bound is
            ' inclusive.
            ReDim GlobalState.States(ConstantTable2.ConstantHashValue(0)).NTest(GlobalState.States(ConstantTable2.ConstantHashValue(0)).NumTests)
        End If

    End Sub

End Module
