''' <summary>
''' Adds explanatory subheading lines to a report heading and builds a working-correlation matrix
''' for repeated measurements. Each Report routine maps an item index to fixed StringTable texts,
''' sometimes with the first ValueArray entry of a panel spliced in, and hands the pair to
''' ArgumentPacker.AddSubheading1IndexedPair. Indices with no matching case add nothing.
''' BuildRhoMatrix takes the measurement count and Times from a GeeTimeType and, according to
''' rhoData.InType, either fills rhoData.RhoMat or only checks that the sizes agree.
''' </summary>
Module PanelCalculator

    ''' <summary>
    ''' Indices 0 to 5 each add one line under the same first text; only index 1 splices in
    ''' panel.ValueArray, between two fixed strings.
    ''' </summary>
    Public Sub ReportPanelStep(ByRef itemIndex As Integer, ByRef panel As PassStructures.PanelObjType, ByRef heading As PassStructures.HeType)

        ' Any other itemIndex falls through the Select and leaves heading unchanged.
        Select Case itemIndex

            Case 0
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1603558), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1601755), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 1
                ' The panel's first value is joined as text, so whatever string conversion that
                ' value gets is what the report shows.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1603558), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1601851) & panel.ValueArray(ConstantTable2.ConstantHashValue(0)) & StringTable.GetString(1590595), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 2
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1603558), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1590656), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 3
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1603558), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591072), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 4
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1603558), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1591044), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 5
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1603558), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1589344), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

        End Select

    End Sub
    ''' <summary>
    ''' Index 1 reports firstPanel and index 2 reports secondPanel, and both share the same closing
    ''' string; index 0 uses fixed text only.
    ''' </summary>
    Public Sub ReportPanelPair(ByRef itemIndex As Integer, ByRef firstPanel As PassStructures.PanelObjType, ByRef secondPanel As PassStructures.PanelObjType, ByRef heading As PassStructures.HeType)

        Select Case itemIndex

            Case 0
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1589751), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1589939), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 1
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1589751), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1589917) & firstPanel.ValueArray(ConstantTable2.ConstantHashValue(0)) & StringTable.GetString(1590000), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 2
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1589751), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1590002) & secondPanel.ValueArray(ConstantTable2.ConstantHashValue(0)) & StringTable.GetString(1590000), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

        End Select

    End Sub
    ''' <summary>
    ''' Indices 0 to 8 each add one line under a shared first text. Only index 5 uses two panels; it
    ''' puts secondPanel and thirdPanel values between fixed strings.
    ''' </summary>
    Public Sub ReportRhoTarget(ByRef itemIndex As Integer, ByRef firstPanel As PassStructures.PanelObjType, ByRef secondPanel As PassStructures.PanelObjType, ByRef thirdPanel As PassStructures.PanelObjType, ByRef fourthPanel As PassStructures.PanelObjType, ByRef heading As PassStructures.HeType)

        Select Case itemIndex

            Case 0
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1590050), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 1
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1590135), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 2
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1590085), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 3
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1590148), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 4
                ' Indices 4 and 8 both splice in firstPanel's value but with different leading
                ' texts.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596449) & firstPanel.ValueArray(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 5
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596497) & secondPanel.ValueArray(ConstantTable2.ConstantHashValue(0)) & StringTable.GetString(1596654) & thirdPanel.ValueArray(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 6
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596629) & fourthPanel.ValueArray(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 7
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596711), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 8
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1590069), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1596788) & firstPanel.ValueArray(ConstantTable2.ConstantHashValue(0)), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

        End Select

    End Sub
    ''' <summary>
    ''' Items 2, 5 and 6 add a line and then a second line chosen by optionIndex. Items 3 and 4 have
    ''' no case and add nothing.
    ''' </summary>
    Public Sub ReportPanelDetail(ByRef itemIndex As Integer, ByRef optionIndex As Integer, ByRef panel As PassStructures.PanelObjType, ByRef heading As PassStructures.HeType)

        Select Case itemIndex

            Case 0
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1597034), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1597233), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 1
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1597034), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1597221), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

            Case 2
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1597034), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1593943), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                ' Options 0 to 2 here use the same texts as the matching options under items 5 and
                ' 6, so changing one block means changing all three alike.
                Select Case optionIndex
                    Case 0
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1594251), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                    Case 1
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617083), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                    Case 2
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617063), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                End Select

            Case 5
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1597034), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617121), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                Select Case optionIndex
                    Case 0
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1594251), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                    Case 1
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617083), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                    Case 2
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617063), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                End Select

            Case 6
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1597034), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617193), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                ' Only item 6 accepts option 3, and that option uses a different first text from
                ' options 0 to 2.
                Select Case optionIndex
                    Case 0
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1594251), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                    Case 1
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617083), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                    Case 2
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1594289), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617063), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

                    Case 3
                        ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1617240), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617217), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))
                End Select

            Case 7
                ' Item 7 is the only detail line that includes the panel value, wrapped between
                ' two fixed strings.
                ArgumentPacker.AddSubheading1IndexedPair(StringTable.GetString(1597034), ConstantTable2.ConstantHashValue(0), StringTable.GetString(1617293) & panel.ValueArray(ConstantTable2.ConstantHashValue(0)) & StringTable.GetString(1617352), ConstantTable2.ConstantHashValue(0), heading, ConstantTable2.ConstantHashValue(12))

        End Select

    End Sub
    ''' <summary>
    ''' Every case that builds a matrix first copies timeData.M into rhoData.M and re-dimensions
    ''' RhoMat, then runs its loops from ConstantHashValue(1) up to M. The diagonal always gets
    ''' ConstantKeyValue(0), and off-diagonal entries follow the pattern chosen by InType.
    ''' </summary>
    Friend Sub BuildRhoMatrix(ByRef timeData As SampleSizeCalc.GeeTimeType, ByRef rhoData As SampleSizeCalc.GeeRhoType)

        ' Method-level working values; only case 8 uses these two, while the other cases declare
        ' their own.
        Dim colPosition As Double, spacing As Double

        ' The error state is cleared on entry, so a flag left from an earlier call never survives;
        ' only case 6 can set it again.
        rhoData.ErrFlag = ConstantTable2.ConstantHashValue(0) : rhoData.ErrMsg = ""

        ' An InType with no matching case leaves RhoMat and M exactly as they were, with the error
        ' flag cleared.
        Select Case rhoData.InType

            Case 0
                ' ReDim without Preserve creates a new, zero-filled Double array, so any entry a
                ' case does not assign holds zero.
                rhoData.M = timeData.M : ReDim rhoData.RhoMat(rhoData.M + ConstantTable2.ConstantHashValue(1) - 1, rhoData.M + ConstantTable2.ConstantHashValue(1) - 1)

                Dim row, col As Integer

                For row = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                    For col = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                        ' Every off-diagonal pair gets the same RhoValue, however far apart the
                        ' measurements are.
                        If row = col Then rhoData.RhoMat(row, row) = ConstantTable2.ConstantKeyValue(0) Else rhoData.RhoMat(row, col) = rhoData.RhoValue
                    Next
                Next


            ' Only neighbouring measurements, whose indices differ by ConstantHashValue(1), get
            ' RhoValue; all other off-diagonal entries stay at the zero left by ReDim.
            Case 1
                rhoData.M = timeData.M : ReDim rhoData.RhoMat(rhoData.M + ConstantTable2.ConstantHashValue(1) - 1, rhoData.M + ConstantTable2.ConstantHashValue(1) - 1)

                Dim row, col As Integer

                For row = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                    For col = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                        If row = col Then
                            rhoData.RhoMat(row, row) = ConstantTable2.ConstantKeyValue(0)
                        ElseIf Math.Abs(row - col) = ConstantTable2.ConstantHashValue(1) Then
                            rhoData.RhoMat(row, col) = rhoData.RhoValue
                        End If
                    Next
                Next


            ' Same as case 1 but with a wider band: index distances up to ConstantHashValue(2) get
            ' RhoValue, the rest stay zero.
            Case 2
                rhoData.M = timeData.M : ReDim rhoData.RhoMat(rhoData.M + ConstantTable2.ConstantHashValue(1) - 1, rhoData.M + ConstantTable2.ConstantHashValue(1) - 1)

                Dim row, col As Integer

                For row = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                    For col = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                        If row = col Then
                            rhoData.RhoMat(row, row) = ConstantTable2.ConstantKeyValue(0)
                        ElseIf Math.Abs(row - col) <= ConstantTable2.ConstantHashValue(2) Then
                            rhoData.RhoMat(row, col) = rhoData.RhoValue
                        End If
                    Next
                Next


            ' Correlation decays with distance: each entry is |RhoValue| raised to the scaled gap
            ' between the two measurement times.
            Case 3
                rhoData.M = timeData.M : ReDim rhoData.RhoMat(rhoData.M + ConstantTable2.ConstantHashValue(1) - 1, rhoData.M + ConstantTable2.ConstantHashValue(1) - 1)
                '============Measurements spaced between Min & Max times
                Dim origin As Double = ConstantTable2.ConstantKeyValue(0)
                ' Uses the first and the M-th times as the ends of the range, so Times is expected
                ' in order and filled up to index M.
                Dim span As Double = Math.Abs(timeData.Times(ConstantTable2.ConstantHashValue(1)) - timeData.Times(rhoData.M))
                ' When those two times are equal, the span is replaced with ConstantKeyValue(0) so
                ' that the scale below never divides by it.
                If span = ConstantTable2.ConstantKeyValue(5) Then span = ConstantTable2.ConstantKeyValue(0)
                ' Stretches the time range so that the scaled positions span M minus
                ' ConstantKeyValue(0) units.
                Dim scale As Double = (rhoData.M - ConstantTable2.ConstantKeyValue(0)) / span

                Dim row, col As Integer
                Dim colPos, gap As Double

                For row = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                    For col = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                        If row = col Then
                            rhoData.RhoMat(row, row) = ConstantTable2.ConstantKeyValue(0)
                        Else
                            ' The origin cancels in the difference, so the gap is scale times the
                            ' time difference; times 2 and 5 with scale s give a gap of 3s.
                            Dim rowPos As Double = origin + scale * timeData.Times(row)
                            colPos = origin + scale * timeData.Times(col)
                            gap = Math.Abs(rowPos - colPos)
                            ' A RhoValue equal to ConstantKeyValue(5) short-circuits to that value
                            ' instead of raising it to a power. Otherwise the absolute value is
                            ' used, so a negative RhoValue gives the same matrix as its positive.
                            If rhoData.RhoValue = ConstantTable2.ConstantKeyValue(5) Then rhoData.RhoMat(row, col) = ConstantTable2.ConstantKeyValue(5) Else rhoData.RhoMat(row, col) = Math.Pow(Math.Abs(rhoData.RhoValue), gap)
                        End If
                    Next
                Next


            ' Like case 3, but each scaled position is also shifted by ConstantKeyValue(0) and
            ' divided by M minus ConstantHashValue(1), which shrinks every gap by that divisor
            ' before it is used as an exponent.
            Case 7
                rhoData.M = timeData.M : ReDim rhoData.RhoMat(rhoData.M + ConstantTable2.ConstantHashValue(1) - 1, rhoData.M + ConstantTable2.ConstantHashValue(1) - 1)
                '===============Measurements spaced between Min & Max times, adjusted to average spacing
                Dim origin As Double = ConstantTable2.ConstantKeyValue(0)
                Dim span As Double = Math.Abs(timeData.Times(ConstantTable2.ConstantHashValue(1)) - timeData.Times(rhoData.M))
                If span = ConstantTable2.ConstantKeyValue(5) Then span = ConstantTable2.ConstantKeyValue(0)
                Dim scale As Double = (rhoData.M - ConstantTable2.ConstantKeyValue(0)) / span

                Dim row, col As Integer
                Dim colPos, gap As Double

                For row = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                    For col = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                        If row = col Then
                            rhoData.RhoMat(row, row) = ConstantTable2.ConstantKeyValue(0)
                        Else
                            ' Computes in one expression what is done in two steps for colPos
                            ' below; both must change together or the gaps stop being symmetric.
                            Dim rowPos As Double = (origin + scale * timeData.Times(row) - ConstantTable2.ConstantKeyValue(0)) / (rhoData.M - ConstantTable2.ConstantHashValue(1))
                            colPos = origin + scale * timeData.Times(col)
                            colPos = (colPos - ConstantTable2.ConstantKeyValue(0)) / (rhoData.M - ConstantTable2.ConstantHashValue(1))
                            gap = Math.Abs(rowPos - colPos)
                            If rhoData.RhoValue = ConstantTable2.ConstantKeyValue(5) Then rhoData.RhoMat(row, col) = ConstantTable2.ConstantKeyValue(5) Else rhoData.RhoMat(row, col) = Math.Pow(Math.Abs(rhoData.RhoValue), gap)
                        End If
                    Next
                Next


            ' The exponent is a straight-line function of the raw time difference; no span scaling
            ' is applied in this case.
            Case 5
                rhoData.M = timeData.M : ReDim rhoData.RhoMat(rhoData.M + ConstantTable2.ConstantHashValue(1) - 1, rhoData.M + ConstantTable2.ConstantHashValue(1) - 1)

                ' This line pair is built so that a time gap equal to BasePct gives an exponent of
                ' exactly ConstantKeyValue(0). If BasePct equals ConstantKeyValue(0), the slope
                ' divides by zero.
                Dim slope As Double = (rhoData.Theta - ConstantTable2.ConstantKeyValue(0)) / (ConstantTable2.ConstantKeyValue(0) - rhoData.BasePct),
                intercept As Double = ConstantTable2.ConstantKeyValue(0) - slope * rhoData.BasePct

                Dim row, col As Integer, gap As Double

                For row = ConstantTable2.ConstantHashValue(1) To rhoData.M Step ConstantTable2.ConstantHashValue(1)
                    ' Only the lower triangle is walked; each result is mirrored into the upper
                    ' triangle, so the matrix stays symmetric with half the work.
                    For col = ConstantTable2.ConstantHashValue(1) To row Step ConstantTable2.ConstantHashValue(1)
                        If row = col Then
                            rhoData.RhoMat(row, row) = ConstantTable2.ConstantKeyValue(0)
                        Else
                            If rhoData.RhoValue = ConstantTable2.ConstantKeyValue(5) Then
                                rhoData.RhoMat(row, col) = ConstantTable2.ConstantKeyValue(5)
                            Else
                                ' Raw Times are used here, not the scaled positions of cases 3, 4,
                                ' 7 and 8.
                                gap = Math.Abs(timeData.Times(row) - timeData.Times(col))
                                gap = intercept + slope * gap
                                ' Unlike the other decay cases, RhoValue is not taken as an
                                ' absolute value, so a negative RhoValue with a non-integer
                                ' exponent yields NaN from Math.Pow.
                                rhoData.RhoMat(row, col) = Math.Pow(rhoData.RhoValue, gap)
                            End If
                            ' Runs only off the diagonal, including the short-circuit branch, so
                            ' both halves always match.
                            rhoData.RhoMat(col, row) = rhoData.RhoMat(row, col)
                        End If
                    Next
                Next


            ' Generalised decay: the scaled gap is first raised to Theta, and that result becomes
            ' the exponent of |RhoValue|.
            Case 4
                rhoData.M = timeData.M : ReDim rhoData.RhoMat(rhoData.M + ConstantTable2.ConstantHashValue(1) - 1, rhoData.M + ConstantTable2.ConstantHashValue(1) - 1)
                '============Measurements spaced between Min & Max times
                Dim origin As Double = ConstantTable2.ConstantKeyValue(0)
                Dim span As Double = Math.Abs(timeData.Times(ConstantTable2.ConstantHashValue(1)) - timeData.Times(rhoData.M))
                If span = ConstantTable2.ConstantKeyValue(5) Then span = ConstantTable2.ConstantKeyValue(0)
                Dim scale As Double = (rhoData.M - ConstantTable2.ConstantKeyValue(0)) / span

                Dim row, col As Integer, rowPos, colPos, exponent As Double

                ' Loops to timeData.M, which equals rhoData.M after the assignment above, so the
                ' bounds still match the re-dimensioned array.
                For row = ConstantTable2.ConstantHashValue(1) To timeData.M Step ConstantTable2.ConstantHashValue(1)
                    For col = ConstantTable2.ConstantHashValue(1) To timeData.M Step ConstantTable2.ConstantHashValue(1)
                        If row = col Then
                            rhoData.RhoMat(row, row) = ConstantTable2.ConstantKeyValue(0)
                        Else
                            rowPos = origin + scale * timeData.Times(row) : colPos = origin + scale * timeData.Times(col)
                            ' A zero-width gap is mapped straight to ConstantKeyValue(5) rather
                            ' than raised to Theta, which keeps it out of Math.Pow.
                            If Math.Abs(rowPos - colPos) <> ConstantTable2.ConstantKeyValue(5) Then exponent = Math.Pow(Math.Abs(rowPos - colPos), rhoData.Theta) Else exponent = ConstantTable2.ConstantKeyValue(5)
                            If rhoData.RhoValue = ConstantTable2.ConstantKeyValue(5) Then
                                rhoData.RhoMat(row, col) = ConstantTable2.ConstantKeyValue(5)
                            ElseIf exponent = ConstantTable2.ConstantKeyValue(5) Then
                                rhoData.RhoMat(row, col) = ConstantTable2.ConstantKeyValue(0)
                            Else
                                rhoData.RhoMat(row, col) = Math.Pow(Math.Abs(rhoData.RhoValue), exponent)
                            End If
                        End If
                    Next
                Next


            ' Combines case 7's normalised positions with case 4's Theta power on the gap, using
            ' the method-level colPosition and spacing variables.
            Case 8
                rhoData.M = timeData.M : ReDim rhoData.RhoMat(rhoData.M + ConstantTable2.ConstantHashValue(1) - 1, rhoData.M + ConstantTable2.ConstantHashValue(1) - 1)
                '============Measurements spaced between Min & Max times
                Dim origin As Double = ConstantTable2.ConstantKeyValue(0)
                Dim span As Double = Math.Abs(timeData.Times(ConstantTable2.ConstantHashValue(1)) - timeData.Times(rhoData.M))
                If span = ConstantTable2.ConstantKeyValue(5) Then span = ConstantTable2.ConstantKeyValue(0)
                Dim scale As Double = (rhoData.M - ConstantTable2.ConstantKeyValue(0)) / span

                Dim row, col As Integer, rowPosition As Double

                For row = ConstantTable2.ConstantHashValue(1) To timeData.M Step ConstantTable2.ConstantHashValue(1)
                    For col = ConstantTable2.ConstantHashValue(1) To timeData.M Step ConstantTable2.ConstantHashValue(1)
                        If row = col Then
                            rhoData.RhoMat(row, row) = ConstantTable2.ConstantKeyValue(0)
                        Else
                            rowPosition = origin + scale * timeData.Times(row)
                            ' Both positions are divided by M minus ConstantHashValue(1), so this
                            ' case shares case 7's sensitivity to that divisor.
                            rowPosition = (rowPosition - ConstantTable2.ConstantKeyValue(0)) / (rhoData.M - ConstantTable2.ConstantHashValue(1))
                            colPosition = origin + scale * timeData.Times(col)
                            colPosition = (colPosition - ConstantTable2.ConstantKeyValue(0)) / (rhoData.M - ConstantTable2.ConstantHashValue(1))
                            ' As in case 4, a zero gap bypasses Math.Pow and is marked with
                            ' ConstantKeyValue(5), so the branch below can assign the diagonal
                            ' value instead.
                            If Math.Abs(rowPosition - colPosition) <> ConstantTable2.ConstantKeyValue(5) Then spacing = Math.Pow(Math.Abs(rowPosition - colPosition), rhoData.Theta) Else spacing = ConstantTable2.ConstantKeyValue(5)
                            If rhoData.RhoValue = ConstantTable2.ConstantKeyValue(5) Then
                                rhoData.RhoMat(row, col) = ConstantTable2.ConstantKeyValue(5)
                            ElseIf spacing = ConstantTable2.ConstantKeyValue(5) Then
                                rhoData.RhoMat(row, col) = ConstantTable2.ConstantKeyValue(0)
                            Else
                                rhoData.RhoMat(row, col) = Math.Pow(Math.Abs(rhoData.RhoValue), spacing)
                            End If
                        End If
                    Next
                Next


            ' No matrix is built here; RhoMat is left as it is, and the only check is that its
            ' recorded size matches the number of time points.
            Case 6
                ' A size mismatch sets ErrFlag to ConstantHashValue(1) with a StringTable message,
                ' and the caller must check it; nothing is resized.
                If rhoData.M <> timeData.M Then rhoData.ErrFlag = ConstantTable2.ConstantHashValue(1) : rhoData.ErrMsg = StringTable.GetString(1617426)

        End Select

    End Sub
End Module
