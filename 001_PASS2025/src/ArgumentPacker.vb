' Lays out report text in the document view from shared GlobalState flags: akcs picks the layout,
' akcu and akct pick between variants, and akde together with ajvy.atdm turns on a separate
' indented style. UpdateRulerState writes akcu and akdc, and GetRulerOffsets and GetDefaultSpacing
' read them, so those results follow the most recent UpdateRulerState call. ApplyParagraphIndent
' saves the font size and flags in mode 0 and puts them back in mode 3, so those two calls are
' meant to be used as a pair. The write helpers pack one to three values, each with its column
' code, into parallel arrays and pass them to the record writers. CheckSpaceAvailable decides page
' breaks from the ViewState line counters, and InsertPictureRecord advances those counters after
' placing a picture sized by ComputePictureSize.
Partial Module ArgumentPacker
    Public Sub InitializeLayout()
        ' The default ruler state is applied before the page line is reset, and the two always run
        ' in this order.
        ApplyDefaultRulerState()
        ResetPageLine()
    End Sub

    ''' <summary>
    ''' Fills the ruler offsets for the current layout (GlobalState.akcs) and the akcu choice. When
    ''' a is 0 both b and d are set; otherwise only b is set and d keeps whatever the caller passed
    ''' in. An akcs outside the four listed cases leaves both untouched. Every result is scaled by
    ''' GlobalState.ReportRuler.OffsetScale.
    ''' </summary>
    Public Sub GetRulerOffsets(ByVal a As Integer, ByRef b As Double, ByRef d As Double)
        ' A zero a fills both outputs, and any other a fills only b. Within each case akcu picks
        ' one of two constant pairs, and every pair is multiplied by the same OffsetScale.
        If a = 0 Then
            Dim e As Integer
            e = GlobalState.akcs
            Select Case e
                Case 2
                    If GlobalState.akcu Then
                        b = ConstantTable2.ConstantKeyValue(1115) * GlobalState.ReportRuler.OffsetScale
                        d = ConstantTable2.ConstantKeyValue(1116) * GlobalState.ReportRuler.OffsetScale
                    Else
                        b = ConstantTable2.ConstantKeyValue(47) * GlobalState.ReportRuler.OffsetScale
                        d = ConstantTable2.ConstantKeyValue(1114) * GlobalState.ReportRuler.OffsetScale
                    End If
                Case 1
                    If GlobalState.akcu Then
                        b = ConstantTable2.ConstantKeyValue(1119) * GlobalState.ReportRuler.OffsetScale
                        d = ConstantTable2.ConstantKeyValue(1120) * GlobalState.ReportRuler.OffsetScale
                    Else
                        b = ConstantTable2.ConstantKeyValue(1117) * GlobalState.ReportRuler.OffsetScale
                        d = ConstantTable2.ConstantKeyValue(1118) * GlobalState.ReportRuler.OffsetScale
                    End If
                Case 0
                    If GlobalState.akcu Then
                        b = ConstantTable2.ConstantKeyValue(1121) * GlobalState.ReportRuler.OffsetScale
                        d = ConstantTable2.ConstantKeyValue(47) * GlobalState.ReportRuler.OffsetScale
                    Else
                        b = ConstantTable2.ConstantKeyValue(47) * GlobalState.ReportRuler.OffsetScale
                        d = ConstantTable2.ConstantKeyValue(422) * GlobalState.ReportRuler.OffsetScale
                    End If
                Case 3
                    ' Layout 3 is the only case that depends on runtime sizes. Once akdb is above
                    ' ConstantKeyValue(5), b grows with akdb and d grows with akdc, both divided
                    ' by ConstantKeyValue(10). For example, doubling akdb from 20 to 40 doubles b
                    ' while d stays the same. At or below that threshold, fixed constants are used
                    ' instead.
                    If GlobalState.akdb > ConstantTable2.ConstantKeyValue(5) Then
                        If GlobalState.akcu Then
                            b = GlobalState.akdb / ConstantTable2.ConstantKeyValue(10) * ConstantTable2.ConstantKeyValue(1124) * GlobalState.ReportRuler.OffsetScale
                            d = GlobalState.akdc / ConstantTable2.ConstantKeyValue(10) * ConstantTable2.ConstantKeyValue(1125) * GlobalState.ReportRuler.OffsetScale
                        Else
                            b = GlobalState.akdb / ConstantTable2.ConstantKeyValue(10) * ConstantTable2.ConstantKeyValue(1122) * GlobalState.ReportRuler.OffsetScale
                            d = GlobalState.akdc / ConstantTable2.ConstantKeyValue(10) * ConstantTable2.ConstantKeyValue(1123) * GlobalState.ReportRuler.OffsetScale
                        End If
                    Else
                        If GlobalState.akcu Then
                            b = ConstantTable2.ConstantKeyValue(1128) * GlobalState.ReportRuler.OffsetScale
                            d = ConstantTable2.ConstantKeyValue(1129) * GlobalState.ReportRuler.OffsetScale
                        Else
                            b = ConstantTable2.ConstantKeyValue(1126) * GlobalState.ReportRuler.OffsetScale
                            d = ConstantTable2.ConstantKeyValue(1127) * GlobalState.ReportRuler.OffsetScale
                        End If
                    End If
            End Select
        Else
            ' This branch never assigns d, so a caller that passes a nonzero a gets back exactly
            ' the d it passed in.
            Select Case GlobalState.akcs
                Case 2
                    If GlobalState.akcu Then b = ConstantTable2.ConstantKeyValue(424) * GlobalState.ReportRuler.OffsetScale Else b = ConstantTable2.ConstantKeyValue(1130) * GlobalState.ReportRuler.OffsetScale
                Case 1
                    If GlobalState.akcu Then b = ConstantTable2.ConstantKeyValue(1132) * GlobalState.ReportRuler.OffsetScale Else b = ConstantTable2.ConstantKeyValue(1131) * GlobalState.ReportRuler.OffsetScale
                Case 0
                    If GlobalState.akcu Then b = ConstantTable2.ConstantKeyValue(421) * GlobalState.ReportRuler.OffsetScale Else b = ConstantTable2.ConstantKeyValue(1130) * GlobalState.ReportRuler.OffsetScale
                Case 3
                    If GlobalState.akdb > ConstantTable2.ConstantKeyValue(5) Then
                        ' Both akcu arms give the same expression here, so b depends only on akdb
                        ' and OffsetScale.
                        If GlobalState.akcu Then b = GlobalState.akdb / ConstantTable2.ConstantKeyValue(10) * GlobalState.ReportRuler.OffsetScale Else b = GlobalState.akdb / ConstantTable2.ConstantKeyValue(10) * GlobalState.ReportRuler.OffsetScale
                    Else
                        ' Below the akdb threshold, both akcu arms use the same constant.
                        If GlobalState.akcu Then b = ConstantTable2.ConstantKeyValue(1133) * GlobalState.ReportRuler.OffsetScale Else b = ConstantTable2.ConstantKeyValue(1133) * GlobalState.ReportRuler.OffsetScale
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' a picks an entry of Procedures. The default of 0 means no entry, so the fallback value is used.
    ''' </summary>
    Public Sub UpdateRulerState(Optional ByVal a As Integer = 0)
        ' With VB's Or, both settings are evaluated. If neither matches, akcu and akdc keep their
        ' earlier values.
        If GlobalState.AppSettings.aibe = ConstantTable2.ConstantHashValue(0) Or GlobalState.AppSettings.aibj = ConstantTable2.ConstantHashValue(1) Then
            ' akct decides where akcu comes from: 0 reads it from the chosen procedure or uses the
            ' fallback, and 1 and 2 force a fixed value. Any other akct leaves akcu unchanged.
            Select Case GlobalState.akct
                Case 0
                    ' The bounds test runs before Procedures is indexed, so an a above ProcedureCount never reads
                    ' past the list.
                    If a <> 0 And a <= GlobalState.ProcedureCount Then GlobalState.akcu = GlobalState.Procedures(a).atby Else GlobalState.akcu = ConstantTable2.ConstantHashValue(0)
                Case 1
                    GlobalState.akcu = ConstantTable2.ConstantHashValue(0)
                Case 2
                    GlobalState.akcu = ConstantTable2.ConstantHashValue(1)
            End Select
            ' akdc is refreshed only for this one layout. It is the akdc that GetRulerOffsets
            ' divides by ConstantKeyValue(10) to produce d in its layout 3 branch.
            If GlobalState.akcs = ConstantTable2.ConstantHashValue(12) Then
                Dim d As Integer
                d = GlobalState.akct
                Select Case d
                    Case 0
                        If a <> 0 And a <= GlobalState.ProcedureCount Then
                            Dim e As Integer
                            e = GlobalState.Procedures(a).atby
                            ' If the procedure's atby matches neither case, akdc keeps whatever it
                            ' held before, even though akcu was just taken from the same field.
                            Select Case e
                                Case 0
                                    GlobalState.akdc = ConstantTable2.ConstantKeyValue(662)
                                Case ConstantTable2.ConstantHashValue(1)
                                    GlobalState.akdc = ConstantTable2.ConstantKeyValue(289)
                            End Select
                        Else
                            GlobalState.akdc = ConstantTable2.ConstantKeyValue(662)
                        End If
                    Case 1
                        GlobalState.akdc = ConstantTable2.ConstantKeyValue(662)
                    Case 2
                        GlobalState.akdc = ConstantTable2.ConstantKeyValue(289)
                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' b and d are ByRef but only read. A value matching neither case leaves that property as it
    ''' was. -1 is VB's numeric True.
    ''' </summary>
    Public Sub ApplyBoldUnderline(ByRef a As PassStructures.HeType, ByRef b As Integer, ByRef d As Integer)
        Select Case b
            Case 0
                a.Bold = ConstantTable2.ConstantHashValue(0)
            Case ConstantTable2.ConstantHashValue(1)
                a.Bold = -1
        End Select
        Select Case d
            Case 0
                a.Underline = ConstantTable2.ConstantHashValue(0)
            Case ConstantTable2.ConstantHashValue(1)
                a.Underline = -1
        End Select
    End Sub

    Public Sub ResetSectionList(ByRef a As Integer, ByRef b As Integer, ByRef d As PassStructures.SectionListType(), ByRef e As String())
    End Sub

    ''' <summary>
    ''' The highlight runs before the list grows. d is the caller's running count: it is incremented
    ''' first, e is re-dimensioned from the new count with Preserve so earlier entries survive, and
    ''' then the new entry is written at index d.
    ''' </summary>
    Public Sub AddSectionListItem(ByRef a As Integer, ByRef b As Integer, ByRef d As Integer, ByRef e As PassStructures.SectionListType())
        WindowHelpers.HighlightSelectionRed()
        d = d + ConstantTable2.ConstantHashValue(1)
        ReDim Preserve e(d + ConstantTable2.ConstantHashValue(1) - 1)
        e(d).ItemId = a
        e(d).SectionId = b
    End Sub

    ''' <summary>
    ''' a starts at 0, so any akcu or akcs value not listed below returns 0 unless the override
    ''' further down applies.
    ''' </summary>
    Public Function GetDefaultSpacing() As Double
        Dim a As Double
        Select Case GlobalState.akcu
            Case 0
                Select Case GlobalState.akcs
                    Case 1
                        a = ConstantTable2.ConstantKeyValue(194)
                    ' In the akcu = 0 branch, layouts 0 and 2 share one spacing value, while the
                    ' other akcu branch gives them separate values.
                    Case 0, 2
                        a = ConstantTable2.ConstantKeyValue(163)
                    Case 3
                        a = ConstantTable2.ConstantKeyValue(1141)
                End Select
            Case ConstantTable2.ConstantHashValue(1)
                Select Case GlobalState.akcs
                    Case 1
                        a = ConstantTable2.ConstantKeyValue(1142)
                    Case 2
                        a = ConstantTable2.ConstantKeyValue(1143)
                    Case 0
                        a = ConstantTable2.ConstantKeyValue(20)
                    Case 3
                        a = ConstantTable2.ConstantKeyValue(1141)
                End Select
        End Select
        ' When the indented style is active, this value replaces whatever the layout chose. It
        ' uses the same atdm and akde test as ApplyScaledOffset and ApplyParagraphIndent.
        If GlobalState.ajvy.atdm = ConstantTable2.ConstantHashValue(1) AndAlso GlobalState.akde = ConstantTable2.ConstantHashValue(1) Then
            a = ConstantTable2.ConstantKeyValue(300)
        End If
        Return a
    End Function

    Public Sub ApplyScaledOffset(ByRef a As Single)
        If GlobalState.ajvy.atdm = ConstantTable2.ConstantHashValue(1) Then
            ' The scaled constant here is the same one ApplyParagraphIndent mode 4 uses for the
            ' left indent, so a position shifted here lines up with that indent. The sum is
            ' narrowed back to Single.
            If GlobalState.akde = ConstantTable2.ConstantHashValue(1) Then a = CSng(a + MatrixOps.ScaleUp(ConstantTable2.ConstantKeyValue(1144)))
        End If
    End Sub

    Public Sub ApplyParagraphIndent(ByVal a As Integer, Optional ByVal b As Integer = 0)
        If GlobalState.ajvy.atdm = ConstantTable2.ConstantHashValue(1) Then
            If GlobalState.akde = ConstantTable2.ConstantHashValue(1) Then
                ' Every mode of the indented style clears akcx first, whichever mode follows.
                GlobalState.akcx = ConstantTable2.ConstantHashValue(0)
                Select Case a
                    Case 0
                        ' Mode 0 saves the current font size in akdf and moves akcu into akcv and
                        ' akbc into akbd before clearing them. Mode 3 copies the saved values
                        ' back, so calling mode 3 without a prior mode 0 restores whatever those
                        ' fields held last.
                        GlobalState.akdf = GlobalState.akan.Font.Size
                        ' b defaults to 0, so Procedures(0) decides the size unless an index is given.
                        If GlobalState.Procedures(b).atby Then GlobalState.akan.Font.Size = ConstantTable2.ConstantHashValue(6) Else GlobalState.akan.Font.Size = ConstantTable2.ConstantHashValue(25)
                        ' akam is rebuilt from akan after every font size change, so akam always
                        ' reflects the size just set.
                        GlobalState.akam = ChartSerializer.FormatTextLine(GlobalState.akan)
                        GlobalState.akcv = GlobalState.akcu
                        GlobalState.akcu = ConstantTable2.ConstantHashValue(0)
                        GlobalState.akbd = GlobalState.akbc
                        GlobalState.akbc = ConstantTable2.ConstantHashValue(0)
                    Case 1
                        GlobalState.akan.Font.Size = ConstantTable2.ConstantHashValue(25)
                        GlobalState.akam = ChartSerializer.FormatTextLine(GlobalState.akan)
                    Case 2
                        ' Mode 2 acts only when akct is 0. It caps the size at the smaller of the
                        ' constant and the size saved by mode 0, which means it relies on akdf
                        ' having been set.
                        If GlobalState.akct = 0 Then
                            GlobalState.akan.Font.Size = NumericHelpers.MinInt(ConstantTable2.ConstantHashValue(25), GlobalState.akdf)
                            GlobalState.akam = ChartSerializer.FormatTextLine(GlobalState.akan)
                        End If
                    Case 3
                        GlobalState.akan.Font.Size = GlobalState.akdf
                        GlobalState.akam = ChartSerializer.FormatTextLine(GlobalState.akan)
                        GlobalState.akcu = GlobalState.akcv
                        GlobalState.akbc = GlobalState.akbd
                    Case 4
                        ' The hanging indent is computed from the left indent just assigned, so
                        ' the order of these two lines matters. The three equal color components
                        ' give a gray background.
                        GlobalState.DocumentView.textControl1.ParagraphFormat.LeftIndent = CInt(MatrixOps.ScaleUp(ConstantTable2.ConstantKeyValue(1144)))
                        GlobalState.DocumentView.textControl1.ParagraphFormat.HangingIndent = ConstantTable2.ConstantHashValue(0) - GlobalState.DocumentView.textControl1.ParagraphFormat.LeftIndent
                        GlobalState.DocumentView.textControl1.ParagraphFormat.BackColor = Color.FromArgb(ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(3189), ConstantTable2.ConstantHashValue(3189))
                End Select
            Else
                ' Without akde, only mode ConstantHashValue(7) does anything: it clears both
                ' indents and the background set by mode 4. Every other mode leaves the paragraph
                ' format unchanged.
                Select Case a
                    Case ConstantTable2.ConstantHashValue(7)
                        GlobalState.DocumentView.textControl1.ParagraphFormat.HangingIndent = ConstantTable2.ConstantHashValue(0)
                        GlobalState.DocumentView.textControl1.ParagraphFormat.LeftIndent = ConstantTable2.ConstantHashValue(0)
                        GlobalState.DocumentView.textControl1.ParagraphFormat.BackColor = Color.Transparent
                End Select
            End If
        End If
    End Sub

    Public Sub ResetPageTitle(ByRef a As PassStructures.PageTitleType)
        ' Assigning Nothing through the ByRef parameter replaces the caller's title. For a
        ' structure, every field is reset to its default.
        Dim b As PassStructures.PageTitleType = Nothing
        a = b
    End Sub

    ''' <summary>
    ''' Returns the flag value when the next block should start on a new page. b picks the test: 0
    ''' checks the space left, and the other mode checks fit and how full the page is. Being at or
    ''' near the top always sets the flag, and SuppressPageBreak clears it whatever the test found.
    ''' </summary>
    Public Function CheckSpaceAvailable(ByVal a As Integer, ByVal b As Integer) As Integer
        Dim d As Integer = ConstantTable2.ConstantHashValue(0)
        ' Any b other than the two listed modes leaves d at ConstantHashValue(0), apart from the
        ' SuppressPageBreak step.
        Select Case b
            Case 0
                If GlobalState.ViewState.CurrentLine <= ConstantTable2.ConstantHashValue(2) Then
                    d = ConstantTable2.ConstantHashValue(1)
                ElseIf GlobalState.ViewState.MaxLines - GlobalState.ViewState.CurrentLine < a Then
                    If GlobalState.ViewState.MaxLines - GlobalState.ViewState.CurrentLine < GlobalState.ViewState.MaxLines * ConstantTable2.ConstantKeyValue(88) Then
                        d = ConstantTable2.ConstantHashValue(1)
                    End If
                End If
            Case ConstantTable2.ConstantHashValue(1)
                If GlobalState.ViewState.CurrentLine <= ConstantTable2.ConstantHashValue(2) Then
                    d = ConstantTable2.ConstantHashValue(1)
                ElseIf GlobalState.ViewState.CurrentLine + a > GlobalState.ViewState.MaxLines Then
                    d = ConstantTable2.ConstantHashValue(1)
                ElseIf GlobalState.ViewState.CurrentLine / GlobalState.ViewState.MaxLines > ConstantTable2.ConstantKeyValue(87) Then
                    d = ConstantTable2.ConstantHashValue(1)
                End If
        End Select
        If GlobalState.ViewState.SuppressPageBreak Then
            d = ConstantTable2.ConstantHashValue(0)
        End If
        Return d
    End Function

    Public Sub WriteFormattedLine(ByVal a As Boolean, ByVal b As String, ByVal d As Long, ByVal e As PassStructures.HeType, Optional ByVal f As Boolean = True)
        Dim h As String
        ' d is narrowed with CInt, so a value outside the Integer range throws OverflowException
        ' before anything is written.
        h = FormatWithCode(b, CInt(d)) + StringTable.GetString(3037406)
        WriteDocumentLine(a, ConstantTable2.ConstantHashValue(48), h, e, f)
    End Sub

    Public Sub TryWriteText(ByVal a As String, ByRef b As PassStructures.HeType, Optional ByVal d As Boolean = True)
        Try
            ' Any exception raised while the subheading is built or written is swallowed, so a
            ' failure leaves no text and gives no signal to the caller. d, which defaults to True,
            ' adds the section prefix.
            AddSubheading1Joined(StringTable.GetString(3062829), If(d, PrefixWithSection(a), a), b, ConstantTable2.ConstantHashValue(12))
        Catch e As Exception
        End Try
    End Sub

    Public Function PrefixWithSection(ByRef a As String) As String
        Dim b As String
        b = ""
        ' The section prefix is added only when SectionPrefixMode matches. Otherwise a is returned unchanged.
        If GlobalState.SectionPrefixMode = ConstantTable2.ConstantHashValue(1) Then b = StringTable.GetString(3062808) & CStr(GlobalState.SectionPrefixNumber) & StringTable.GetString(3062800)
        ' a is ByRef but is never changed. For example, with the prefix mode on and
        ' SectionPrefixNumber 4, the result is the first string, then "4", then the second string,
        ' followed by a.
        PrefixWithSection = b & a
    End Function

    Public Sub AddEmptyLines(ByVal a As PassStructures.HeType)
        ' Writes two blank record lines in a row with the same format.
        WriteEmptyText(a)
        WriteEmptyText(a)
    End Sub

    Public Sub WriteEmptyText(ByVal a As PassStructures.HeType)
        ' Only slot ConstantHashValue(1) of each parallel array is filled. The other slots stay
        ' Nothing and 0, and WriteRecordLine receives them as they are.
        Dim d(ConstantTable2.ConstantHashValue(2) - 1) As Object, b(ConstantTable2.ConstantHashValue(2) - 1) As Integer
        d(ConstantTable2.ConstantHashValue(1)) = ""
        b(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantHashValue(0)
        WriteRecordLine(d, b, a)
    End Sub

    Public Sub WriteTextBlock(ByVal a As String, ByVal b As PassStructures.FontFormat, ByVal d As Boolean)
        WriteTextBlockRun(a, b, d)
    End Sub

    Public Sub WriteTextRun(ByVal a As String, ByVal b As PassStructures.FontFormat, ByVal d As Boolean)
        WriteTextRunDirect(a, b, d)
    End Sub

    ''' <summary>
    ''' Builds the same one-value arrays as WriteValueEntry, but passes them to WriteRecordLine
    ''' rather than AddRecordRow.
    ''' </summary>
    Public Sub WriteValueRecord(ByVal a As Object, ByVal b As Integer, ByVal d As PassStructures.HeType)
        Dim f(ConstantTable2.ConstantHashValue(2) - 1) As Object, e(ConstantTable2.ConstantHashValue(2) - 1) As Integer
        f(ConstantTable2.ConstantHashValue(1)) = a
        e(ConstantTable2.ConstantHashValue(1)) = b
        WriteRecordLine(f, e, d)
    End Sub

    Public Sub WriteValueEntry(ByVal a As Object, ByVal b As Integer, ByVal d As PassStructures.HeType)
        Dim f(ConstantTable2.ConstantHashValue(2) - 1) As Object, e(ConstantTable2.ConstantHashValue(2) - 1) As Integer
        f(ConstantTable2.ConstantHashValue(1)) = a
        e(ConstantTable2.ConstantHashValue(1)) = b
        AddRecordRow(f, e, d)
    End Sub

    ''' <summary>
    ''' The value and its column code share slot ConstantHashValue(1) of the two parallel arrays,
    ''' and the title b is passed separately.
    ''' </summary>
    Public Sub WriteTitleValue(ByVal a As Object, ByVal b As String, ByVal d As Integer, ByRef e As PassStructures.HeType)
        Dim h(ConstantTable2.ConstantHashValue(2) - 1) As Object, f(ConstantTable2.ConstantHashValue(2) - 1) As Integer
        h(ConstantTable2.ConstantHashValue(1)) = a
        f(ConstantTable2.ConstantHashValue(1)) = d
        WriteTitledRecord(h, b, f, e)
        ' e is ByRef, so the caller's FirstSectionTitle changes after the write.
        ' WriteConcatenatedText tests that field against 0 to decide whether to append its suffix.
        e.FirstSectionTitle = ConstantTable2.ConstantHashValue(0)
    End Sub

    Public Sub WriteConcatenatedText(ByVal a As Object, ByVal b As String, ByVal d As Integer, ByRef e As PassStructures.HeType)
        ' The suffix string is appended only when FirstSectionTitle is 0. Concatenation with &
        ' turns an Object a of Nothing into an empty string.
        WriteTextWithSuffix(a & If(e.FirstSectionTitle <> 0, "", StringTable.GetString(3047424)), b, d, e)
    End Sub

    Public Sub WriteTwoValueRecord(ByVal a As Object, ByVal b As Integer, ByVal d As Object, ByVal e As Integer, ByVal f As PassStructures.HeType)
        ' Value i and code h at the same index describe one column. The second value and code go
        ' in slot ConstantHashValue(2).
        Dim i(ConstantTable2.ConstantHashValue(12) - 1) As Object, h(ConstantTable2.ConstantHashValue(12) - 1) As Integer
        i(ConstantTable2.ConstantHashValue(1)) = a
        i(ConstantTable2.ConstantHashValue(2)) = d
        h(ConstantTable2.ConstantHashValue(1)) = b
        h(ConstantTable2.ConstantHashValue(2)) = e
        WriteRecordLine(i, h, f)
    End Sub

    Public Sub WriteThreeValueRecord(ByVal a As Object, ByVal b As Integer, ByVal d As Object, ByVal e As Integer, ByVal f As Object, ByVal h As Integer, ByVal i As PassStructures.HeType)
        ' Same layout as WriteTwoValueRecord, with a third value and code in slot
        ' ConstantHashValue(12).
        Dim k(ConstantTable2.ConstantHashValue(7) - 1) As Object, j(ConstantTable2.ConstantHashValue(7) - 1) As Integer
        k(ConstantTable2.ConstantHashValue(1)) = a
        k(ConstantTable2.ConstantHashValue(2)) = d
        k(ConstantTable2.ConstantHashValue(12)) = f
        j(ConstantTable2.ConstantHashValue(1)) = b
        j(ConstantTable2.ConstantHashValue(2)) = e
        j(ConstantTable2.ConstantHashValue(12)) = h
        WriteRecordLine(k, j, i)
    End Sub

    Public Sub InsertMetafileImage(ByVal a As String, ByVal b As Integer, ByVal d As Double)
        GlobalState.DocumentView.WriteNewEMFImage(a, b, d)
    End Sub

    Public Sub ProcessPlots(ByRef a As PassStructures.PassPlotType, ByRef b() As PassStructures.RulerType, ByRef d As PassStructures.HeType, Optional ByVal e As String = "Plots")
        Dim f As Integer
        Dim h() As String
        Dim i() As PassStructures.SectionListType
        ' Nothing happens, not even the indent mode call, unless NumPlots is above
        ' ConstantHashValue(0).
        If a.NumPlots > ConstantTable2.ConstantHashValue(0) Then
            ApplyParagraphIndent(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(0))
            ' f starts at 0, and h and i are freshly sized before InsertSectionPlots receives them
            ' together with the plot file names and the caller's ruler array.
            ReDim h(ConstantTable2.ConstantHashValue(1) - 1)
            ReDim i(ConstantTable2.ConstantHashValue(1) - 1)
            Dim j, k, m As Integer
            j = ConstantTable2.ConstantHashValue(7)
            k = ConstantTable2.ConstantHashValue(7)
            m = ConstantTable2.ConstantHashValue(1)
            InsertSectionPlots(a.NumPlots, e, j, k, m, a.FileNames, f, h, b, i, d)
        End If
    End Sub

    Public Sub ComputePictureSize(ByRef a As PassStructures.HeType, ByVal b As Integer)
        Dim j As Double
        Dim d, e As Double
        ' The OSFpath result picks the loader: Image.FromFile for one kind of file, Metafile for
        ' the other. Both measure height and width with ToLogicalVertical.
        If OSFpath(a.WmfName) Then
            Dim x As Image
            x = Image.FromFile(a.WmfName)
            d = WindowHelpers.ToLogicalVertical(x.Height)
            e = WindowHelpers.ToLogicalVertical(x.Width)
            ' Disposing releases the file handle that Image.FromFile keeps open while the image is
            ' alive.
            x.Dispose()
            ' When akbf is set, both dimensions of a file loaded this way are divided by
            ' ConstantKeyValue(50). Metafiles are never scaled by akbf.
            If GlobalState.akbf Then
                d = d / ConstantTable2.ConstantKeyValue(50)
                e = e / ConstantTable2.ConstantKeyValue(50)
            End If
        Else
            Dim metafileImage As System.Drawing.Imaging.Metafile
            metafileImage = New System.Drawing.Imaging.Metafile(a.WmfName)
            d = WindowHelpers.ToLogicalVertical(metafileImage.Height)
            e = WindowHelpers.ToLogicalVertical(metafileImage.Width)
            metafileImage.Dispose()
        End If
        Dim f As Double
        Dim h As Double = ConstantTable2.ConstantKeyValue(344)
        f = ConstantTable2.ConstantKeyValue(344)
        ' In the indented style, the height limit f depends on whether b is above
        ' ConstantHashValue(1), and the width limit h changes to ConstantKeyValue(154).
        If GlobalState.ajvy.atdm = ConstantTable2.ConstantHashValue(1) And GlobalState.akde = ConstantTable2.ConstantHashValue(1) Then
            If b > ConstantTable2.ConstantHashValue(1) Then
                f = ConstantTable2.ConstantKeyValue(214)
            Else
                f = ConstantTable2.ConstantKeyValue(154)
            End If
            h = ConstantTable2.ConstantKeyValue(154)
        End If
        ' The smaller of the height ratio and the width ratio wins, and it is used only when it
        ' falls below ConstantKeyValue(0). This shrinks a picture to fit and never enlarges it
        ' past that ratio. For example, with d 200, e 100 and both limits 100, i is 0.5 and j is
        ' 1.0, so a ratio of 0.5 gives a picture 100 high and 50 wide.
        Dim i As Double = f / d
        j = h / e
        a.DisplayRatio = ConstantTable2.ConstantKeyValue(0)
        If i < j Then
            If i < ConstantTable2.ConstantKeyValue(0) Then a.DisplayRatio = i
        Else
            If j < ConstantTable2.ConstantKeyValue(0) Then a.DisplayRatio = j
        End If
        a.PictureHeight = d * a.DisplayRatio
        a.PictureWidth = e * a.DisplayRatio
        a.NumPicturesAcross = ConstantTable2.ConstantHashValue(1)
    End Sub

    Public Sub InsertPictureRecord(ByVal a As PassStructures.HeType, ByVal b As Integer)
        ' The file length result is used as a Boolean, so an empty or missing file skips sizing,
        ' insertion and the line advance altogether.
        If FileAndDialogHelper.GetFileLength(a.WmfName) Then
            ComputePictureSize(a, b)
            ' The DisplayRatio read here is the one ComputePictureSize has just written into a.
            InsertMetafileImage(a.WmfName, -1, a.DisplayRatio)
            If a.AfterLF = ConstantTable2.ConstantHashValue(1) Then
                ' The line height is added to CurrentLine before the line is written, so
                ' CheckSpaceAvailable sees the current vertical position.
                GlobalState.ViewState.CurrentLine = GlobalState.ViewState.CurrentLine + GlobalState.ViewState.PictureLineHeight
                WriteValueRecord(StringTable.GetString(3048217), ConstantTable2.ConstantHashValue(0), a)
            End If
        End If
    End Sub

    Public Sub AllocateRulerTabs(ByRef a As PassStructures.RulerType)
        ' Without Preserve, both arrays are replaced, and any earlier tab positions and styles are
        ' lost. The two arrays always get the same length.
        ReDim a.TabPositions(ConstantTable2.ConstantHashValue(41) - 1)
        ReDim a.Style(ConstantTable2.ConstantHashValue(41) - 1)
    End Sub

    Public Sub BuildRulerPositions(ByRef a As PassStructures.RulerType, ByVal b() As Double, ByVal d() As Integer)
        Dim i, k, r As Integer
        Dim j As Double
        Dim f() As Double
        Dim e As Integer = ConstantTable2.ConstantHashValue(67)
        ' ReDim Preserve gives b and d new local arrays, so the padding added below never changes
        ' the caller's arrays.
        ReDim Preserve b(e + ConstantTable2.ConstantHashValue(1) - 1)
        ReDim Preserve d(e + ConstantTable2.ConstantHashValue(1) - 1)
        For i = ConstantTable2.ConstantHashValue(1) To e Step ConstantTable2.ConstantHashValue(1)
            j = ConstantTable2.ConstantKeyValue(5)
            k = d(i)
            ' Case order matters: a style code that falls in more than one listed range takes the
            ' padding of the first range it matches.
            Select Case k
                Case -1
                    j = ConstantTable2.ConstantKeyValue(5)
                Case 0
                    j = ConstantTable2.ConstantKeyValue(5)
                Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(8)
                    j = ConstantTable2.ConstantKeyValue(5)
                Case ConstantTable2.ConstantHashValue(6) To ConstantTable2.ConstantHashValue(24)
                    j = ConstantTable2.ConstantKeyValue(47)
                Case Else
                    j = ConstantTable2.ConstantKeyValue(95)
            End Select
            b(i) = b(i) + j
        Next
        ' f holds running totals seeded with ConstantKeyValue(5), so each marker sits at the start
        ' value plus the sum of all padded widths up to it. For example, widths 1.0, 2.0 and 1.5
        ' give positions start+1, start+3 and start+4.5.
        f = New Double(e + ConstantTable2.ConstantHashValue(1) - 1) {}
        f(ConstantTable2.ConstantHashValue(0)) = ConstantTable2.ConstantKeyValue(5)
        For r = ConstantTable2.ConstantHashValue(1) To e Step ConstantTable2.ConstantHashValue(1)
            f(r) = f(r - ConstantTable2.ConstantHashValue(1)) + b(r)
        Next
        ' The marker count is followed by positions taken from f at the listed indices, in the
        ' order shown, and then by the per-marker style values.
        ApplyRulerMarkersFull(a, ConstantTable2.ConstantHashValue(67), f(ConstantTable2.ConstantHashValue(1)), f(ConstantTable2.ConstantHashValue(2)), f(ConstantTable2.ConstantHashValue(12)), f(ConstantTable2.ConstantHashValue(7)), f(ConstantTable2.ConstantHashValue(15)), f(ConstantTable2.ConstantHashValue(8)), f(ConstantTable2.ConstantHashValue(6)), f(ConstantTable2.ConstantHashValue(24)), f(ConstantTable2.ConstantHashValue(25)), f(ConstantTable2.ConstantHashValue(4)), f(ConstantTable2.ConstantHashValue(3)), f(ConstantTable2.ConstantHashValue(31)), f(ConstantTable2.ConstantHashValue(48)), f(ConstantTable2.ConstantHashValue(18)), f(ConstantTable2.ConstantHashValue(67)), ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1))
    End Sub
End Module
