''' <summary>
''' Reads one column of a parameter table into scalar inputs, converts between a pair of proportions
''' and an odds ratio, computes a clamped normal-approximation probability on a log-ratio scale,
''' picks an alternative-hypothesis direction, and assembles display text from the string table.
''' HandleProportionPrior_TOST loads row values for column iCol and calls ConvertProportions, which
''' fills the proportion, difference and odds-ratio outputs. FixRangeOfAlphaValues_TOST settles a
''' direction, and BuildFormulaText and BuildLabelText each take a direction of the same enum type
''' to choose their fragments. GetMIN_Q does not depend on the other members.
''' </summary>
Module PValueCalculator

    '==================================================================================================================================================
    Private Sub HandleProportionPrior_TOST(ByRef iWhichParm As Integer, ByRef iWhichTail As Integer, ByRef iWhichNonInf As Integer, ByRef iCol As Integer, _
                                           ByRef dOut1 As Double, ByRef dOut2 As Double, ByRef dP1 As Double, ByRef dP2 As Double, ByRef dK As Double, _
                                           ByRef dM As Double, ByRef dOddsRatio As Double, ByRef dR As Double, ByRef dX As Double, ByRef dY As Double, _
                                           ByRef dS As Double, ByRef dN As Double, ByRef dC As Double, ByRef dValues(,) As Double, ByRef dSComplement As Double, _
                                           ByRef Props As PowerTypes.PassProp1Type)

        Dim dDiff As Double

        ' Both selectors are zeroed on every call, so whatever the caller passed in is
        ' overwritten.
        iWhichTail = 0

        iWhichNonInf = 0

        ' Rows 2 to 5 of column iCol are read here for every case, while rows 1, 6 and 7 are read
        ' only by the case-specific branches below.
        dC = dValues(2, iCol)
        dN = dValues(3, iCol)

        ' Any count below 1, such as 0 or 0.5, becomes 1.
        If dN < 1 Then dN = 1

        dY = dValues(4, iCol)
        dS = dValues(5, iCol)
        ' For example, dS = 0.8 gives dSComplement = 0.2.
        dSComplement = 1 - dS

        ' The case is chosen by the offset of iWhichParm from ConstantHashValue(667). An offset
        ' outside 0 to 3 leaves dP1, dP2, dM, dX, dK and dR as the caller passed them.
        Select Case iWhichParm - ConstantTable2.ConstantHashValue(667)
            Case 0
                ' Rows 1 and 6 go straight into the conversion, dX is fixed at 1, and dM copies
                ' the converted dP2, so this call must come first.
                ConvertProportions(Props.WhichParms, dValues(1, iCol), dValues(6, iCol), dP1, dP2, dDiff, dOddsRatio, dC)
                dX = 1
                dM = dP2
            Case 1, 2
                ' dM is derived from row 6, but the conversion receives ConstantKeyValue(11) as
                ' its second input instead of row 6, and dX keeps the raw row 6 value.
                PowerCalculator10.DeriveBoundedValue(0, 3, dValues(6, iCol), ConstantTable2.ConstantKeyValue(11), dM, 0)
                ConvertProportions(Props.WhichParms, dValues(1, iCol), ConstantTable2.ConstantKeyValue(11), dP1, dP2, dDiff, dOddsRatio, dC)
                dX = dValues(6, iCol)
            Case 3
                ' Like cases 1 and 2, but row 7 also yields a derived dK and is copied raw into
                ' dR.
                PowerCalculator10.DeriveBoundedValue(0, 3, dValues(6, iCol), ConstantTable2.ConstantKeyValue(11), dM, 0)
                PowerCalculator10.DeriveBoundedValue(0, 3, dValues(7, iCol), ConstantTable2.ConstantKeyValue(11), dK, 0)
                ConvertProportions(Props.WhichParms, dValues(1, iCol), ConstantTable2.ConstantKeyValue(11), dP1, dP2, dDiff, dOddsRatio, dC)
                dR = dValues(7, iCol)
                dX = dValues(6, iCol)
        End Select

        ' Both outputs are set to ConstantKeyValue(9) on every call, the same value
        ' ConvertProportions treats as a missing input.
        dOut1 = ConstantTable2.ConstantKeyValue(9)
        dOut2 = ConstantTable2.ConstantKeyValue(9)

    End Sub
    '==================================================================================================================================================
    Private Sub ConvertProportions(ByRef iWhichParms As Integer, ByRef dIn1 As Double, ByRef dIn2 As Double, ByRef dP1 As Double, ByRef dP2 As Double, _
                                   ByRef dDiff As Double, ByRef dOddsRatio As Double, ByRef dC As Double)

        Dim iMissing As Integer, iBoundary As Integer
        Dim dOdds As Double

        ' WhichParms 1 treats the inputs as two proportions, and WhichParms 2 treats them as an
        ' odds ratio and the second proportion. Any other value leaves every output unchanged, and
        ' dC is never read or written here.
        Select Case iWhichParms
            Case 1
                dP1 = dIn1
                dP2 = dIn2

                ' If either input equals ConstantKeyValue(9), that value is passed on to the odds
                ' ratio and the difference, while dP1 and dP2 still receive the raw inputs.
                If dIn1 <> ConstantTable2.ConstantKeyValue(9) And dIn2 <> ConstantTable2.ConstantKeyValue(9) Then
                    iMissing = 0
                Else
                    iMissing = 1
                End If

                If iMissing = 0 Then
                    ' The odds ratio needs p1 < 1 and p2 strictly between 0 and 1 to avoid
                    ' dividing by zero; p1 = 0 passes and gives an odds ratio of 0.
                    If dP1 <> 1 And dP2 <> 1 And dP2 <> 0 Then
                        iBoundary = 0
                    Else
                        iBoundary = 1
                    End If

                    If iBoundary = 0 Then
                        ' For example, p1 = 0.6 and p2 = 0.4 give odds 1.5 and 0.6667, so the odds
                        ' ratio is 2.25.
                        dOddsRatio = dP1 / (1 - dP1)
                        dOddsRatio = dOddsRatio / (dP2 / (1 - dP2))
                    Else
                        dOddsRatio = ConstantTable2.ConstantKeyValue(9)
                    End If
                    ' The difference is still computed at a boundary; the example above gives 0.2.
                    dDiff = dP1 - dP2
                Else
                    dOddsRatio = ConstantTable2.ConstantKeyValue(9)
                    dDiff = ConstantTable2.ConstantKeyValue(9)
                End If

            Case 2
                dOddsRatio = dIn1
                dP2 = dIn2

                If dIn1 <> ConstantTable2.ConstantKeyValue(9) And dIn2 <> ConstantTable2.ConstantKeyValue(9) Then
                    iMissing = 0
                Else
                    iMissing = 1
                End If

                If iMissing = 0 Then
                    ' This inverts the odds ratio: odds1 = OR × p2/(1−p2) and p1 =
                    ' odds1/(1+odds1). For example, OR 2.25 and p2 0.4 give odds 1.5 and p1 0.6.
                    dOdds = dOddsRatio * (dP2 / (1 - dP2))
                    dP1 = dOdds / (1 + dOdds)
                    dDiff = dP1 - dP2
                Else
                    ' Only dP1 and dDiff take the marker here; dOddsRatio and dP2 keep the raw
                    ' inputs.
                    dP1 = ConstantTable2.ConstantKeyValue(9)
                    dDiff = ConstantTable2.ConstantKeyValue(9)
                End If
        End Select

    End Sub
    '==================================================================================================================================================
    Private Function GetMIN_Q(ByRef iWhichA As Enums._AltHypoDirection2, ByRef z As Double, ByRef rq0 As Double, ByRef q As Double, ByRef rq As Double, _
    ByRef sqrtN As Double, ByRef PT As Double, ByRef N As Integer) As Double

        Dim PTSLevel As Double, zStat As Double, zu As Double, mmbf As Double

        ' The level PT is split evenly across N, for example 0.05/5 = 0.01, except in the
        ' Equivalence branch, which recomputes it from PT alone.
        PTSLevel = PT / N

        ' The absolute value keeps the shift positive whatever sign StandardNormalQuantile returns, so it
        ' always moves zu toward a smaller statistic.
        mmbf = Math.Abs(ApproximationMath.StandardNormalQuantile(PTSLevel))

        ' Each branch scales a log-ratio by sqrt(z)/sqrtN, shifts it by mmbf and takes the normal
        ' CDF. For example, z = 100, rq = 2 and sqrtN = 2 give zStat = 10 × 0.693/2 = 3.466, so
        ' with mmbf = 1.645 the two-sided zu is 1.821.
        Select Case iWhichA
            Case Enums._AltHypoDirection2.NotSet, Enums._AltHypoDirection2.TwoSided
                ' The two-sided case ignores q and uses |log rq|, so rq = 2 and rq = 0.5 give the
                ' same result.
                zStat = Math.Sqrt(z) * Math.Abs(Math.Log(rq)) / sqrtN
                zu = zStat - mmbf
                GetMIN_Q = ApproximationMath.StandardNormalCdf(zu)
            Case Enums._AltHypoDirection2.Up
                ' Up grows with log(rq/q), while Down below uses log(q/rq), the same magnitude
                ' with the opposite sign.
                zStat = Math.Sqrt(z) * (Math.Log(rq) - Math.Log(q)) / sqrtN
                zu = zStat - mmbf
                GetMIN_Q = ApproximationMath.StandardNormalCdf(zu)
            Case Enums._AltHypoDirection2.Down
                zStat = Math.Sqrt(z) * (Math.Log(q) - Math.Log(rq)) / sqrtN
                zu = zStat - mmbf
                GetMIN_Q = ApproximationMath.StandardNormalCdf(zu)
            ' Equivalence uses the undivided PT and returns the CDF at the upper bound minus the
            ' CDF at the lower bound. rq0 is read only here, and crossing bounds can make the
            ' difference negative before clamping.
            Case Enums._AltHypoDirection2.Equivalence
                PTSLevel = PT
                mmbf = Math.Abs(ApproximationMath.StandardNormalQuantile(PTSLevel))
                zStat = Math.Sqrt(z) * (Math.Log(q) - Math.Log(rq)) / sqrtN
                zu = zStat - mmbf
                GetMIN_Q = ApproximationMath.StandardNormalCdf(zu)
                zStat = Math.Sqrt(z) * (Math.Log(rq0) - Math.Log(rq)) / sqrtN
                zu = zStat + mmbf
                GetMIN_Q = GetMIN_Q - ApproximationMath.StandardNormalCdf(zu)

        End Select

        ' The result is kept within [ConstantKeyValue(5), 1]. A direction not listed above, such
        ' as UpAndDown, leaves the function at its default 0 before these bounds apply.
        If GetMIN_Q < ConstantTable2.ConstantKeyValue(5) Then GetMIN_Q = ConstantTable2.ConstantKeyValue(5)
        If GetMIN_Q > 1 Then GetMIN_Q = 1

    End Function
    '==================================================================================================================================================
    Private Sub FixRangeOfAlphaValues_TOST(ByVal aSet() As Integer, ByVal AlphaVals() As Double, ByVal QNulls() As Double, ByVal QSolveFors() As Double, _
                                           ByVal Props As PowerTypes.PassProp1Type, ByRef AltHypoDirection As Enums._AltHypoDirection2)

        Dim iNumSets As Integer, ii As Integer, j As Integer
        Dim iNumAlphaVals As Integer
        Dim a() As Object

        ' Only these three hypotheses set a direction; any other AltHypo2 value leaves
        ' AltHypoDirection as the caller passed it.
        Select Case Props.AltHypo2
            Case Enums._AltHypo2.Proportion_TOST
                ' When SolveFor is 1, the arrays are not examined: Search 2 gives TwoSided, and
                ' anything else gives Up.
                If Props.SolveFor = 1 Then
                    If Props.Search = 2 Then AltHypoDirection = Enums._AltHypoDirection2.TwoSided Else AltHypoDirection = Enums._AltHypoDirection2.Up
                Else
                    ' The arrays are used from index 1. aSet(1) is the number of alpha values per
                    ' set and aSet(6) is the number of sets.
                    ReDim a(aSet(1))
                    iNumSets = aSet(6)
                    For ii = 1 To iNumSets Step 1
                        iNumAlphaVals = aSet(1)
                        For j = 1 To iNumAlphaVals Step 1
                            If Props.WhichParms = 1 Then
                                ' With WhichParms 1, alpha is turned into an odds ratio against
                                ' QSolveFors(ii). For example, alpha 0.6 and q 0.4 give (0.6 ×
                                ' 0.6)/(0.4 × 0.4) = 2.25.
                                a(j) = AlphaVals(j) * (1 - QSolveFors(ii)) / (QSolveFors(ii) * (1 - AlphaVals(j)))
                            Else
                                a(j) = AlphaVals(j)
                            End If

                            ' The current direction is fed back in, so the result builds up across
                            ' all set and value pairs.
                            AltHypoDirection = ArrayHelpers.ResolveAlternativeDirection(CDbl(a(j)), QNulls(ii), AltHypoDirection)

                            ' The first Down ends the scan, and the remaining pairs are never
                            ' examined.
                            If AltHypoDirection = Enums._AltHypoDirection2.Down Then Exit Sub
                        Next j
                    Next ii
                End If
                Exit Sub

            ' These two hypotheses set a fixed direction without reading the arrays.
            Case Enums._AltHypo2.OneMeanGtD
                AltHypoDirection = Enums._AltHypoDirection2.Equivalence
                Exit Sub

            Case Enums._AltHypo2.OneMeanLtD
                AltHypoDirection = Enums._AltHypoDirection2.UpAndDown
                Exit Sub
        End Select

    End Sub
    '==================================================================================================================================================
    Public Sub BuildFormulaText(ByRef AltHypo As Integer, ByRef AltHypoDirection As Enums._AltHypoDirection2, ByRef UseMinDetConst4MinN As Integer, ByRef NVals As String)

        Dim NText As String
        Dim DirectionText As String

        ' Only AltHypo 1 and 3 produce text; any other value leaves NVals unchanged.
        Select Case AltHypo
            Case 1
                NText = ""
                DirectionText = ""

                ' A zero flag and a nonzero flag select different NText fragments, which are then
                ' repeated between the fixed fragments.
                If UseMinDetConst4MinN = 0 Then
                    NText = StringTable.GetString(2035723)
                Else
                    NText = StringTable.GetString(2036245)
                End If

                ' Direction values 1 to 5 each select a template, and any other value leaves NVals
                ' unchanged. Case 3 extends the case 2 text with two more fragments, and case 5
                ' replaces NText and adds DirectionText.
                Select Case CInt(AltHypoDirection)
                    Case 1
                        NVals = StringTable.GetString(2036348) & NText & StringTable.GetString(2036406) & NText
                    Case 2
                        NVals = StringTable.GetString(2036382) & NText & StringTable.GetString(2036475) & NText
                    Case 3
                        NVals = StringTable.GetString(2036382) & NText & StringTable.GetString(2036475) & NText & StringTable.GetString(2036451) & NText & StringTable.GetString(2063008) & NText
                    Case 4
                        NVals = StringTable.GetString(2062131) & NText & StringTable.GetString(2062110) & NText
                    Case 5
                        NText = StringTable.GetString(2062989)
                        DirectionText = StringTable.GetString(2062142)
                        NVals = StringTable.GetString(2036382) & NText & StringTable.GetString(2063162) & DirectionText & StringTable.GetString(2063147) & NText & StringTable.GetString(2063216) & DirectionText
                End Select

            Case 3
                NText = ""
                DirectionText = ""

                If UseMinDetConst4MinN = 0 Then
                    NText = StringTable.GetString(2062197)
                Else
                    NText = StringTable.GetString(2055058)
                End If

                ' This follows the same pattern as AltHypo 1 with different fragment IDs, although
                ' case 5 shares fragment 2063147 with it.
                Select Case CInt(AltHypoDirection)
                    Case 1
                        NVals = StringTable.GetString(2055040) & NText & StringTable.GetString(2053204) & NText
                    Case 2
                        NVals = StringTable.GetString(2053299) & NText & StringTable.GetString(2053254) & NText
                    Case 3
                        NVals = StringTable.GetString(2053299) & NText & StringTable.GetString(2053254) & NText & StringTable.GetString(2053331) & NText & StringTable.GetString(2053204) & NText
                    Case 4
                        NVals = StringTable.GetString(2054068) & NText & StringTable.GetString(2054028) & NText
                    Case 5
                        NText = StringTable.GetString(2053319)
                        DirectionText = StringTable.GetString(2053704)
                        NVals = StringTable.GetString(2053299) & NText & StringTable.GetString(2053437) & DirectionText & StringTable.GetString(2063147) & NText & StringTable.GetString(2053421) & DirectionText
                End Select

        End Select

    End Sub
    '==================================================================================================================================================
    Public Sub BuildLabelText(ByRef AltHypo As Integer, ByRef AltHypoDirection As Enums._AltHypoDirection2, ByRef UseMinDetConst4MinN As Integer, ByRef NStatement As String)

        Dim NText As String

        ' As in BuildFormulaText, only AltHypo 1 and 3 are handled, and an unlisted direction
        ' leaves NStatement unchanged.
        Select Case AltHypo
            Case 1
                NText = ""

                If UseMinDetConst4MinN = 0 Then
                    NText = StringTable.GetString(2079528)
                Else
                    NText = StringTable.GetString(2079633)
                End If

                Select Case CInt(AltHypoDirection)
                    Case 1
                        ' Directions 1 to 4 all end with the closing fragment 2077861, whichever
                        ' AltHypo is chosen.
                        NStatement = StringTable.GetString(2077812) & NText & StringTable.GetString(2077764) & NText & StringTable.GetString(2077861)
                    Case 2
                        NStatement = StringTable.GetString(2077840) & NText & StringTable.GetString(2077916) & NText & StringTable.GetString(2077861)
                    Case 3
                        NStatement = StringTable.GetString(2077840) & NText & StringTable.GetString(2077916) & NText & StringTable.GetString(2091577) & NText & StringTable.GetString(2091692) & NText & StringTable.GetString(2077861)
                    Case 4
                        NStatement = StringTable.GetString(2090106) & NText & StringTable.GetString(2090067) & NText & StringTable.GetString(2077861)
                    Case 5
                        ' Direction 5 returns a single fixed string and ignores NText.
                        NStatement = StringTable.GetString(2091656)
                End Select

            Case 3
                NText = ""

                If UseMinDetConst4MinN = 0 Then
                    NText = StringTable.GetString(2090868)
                Else
                    NText = StringTable.GetString(2090849)
                End If

                ' This mirrors the AltHypo 1 block with its own fragment IDs and its own fixed
                ' string for direction 5.
                Select Case CInt(AltHypoDirection)
                    Case 1
                        NStatement = StringTable.GetString(2084681) & NText & StringTable.GetString(2084678) & NText & StringTable.GetString(2077861)
                    Case 2
                        NStatement = StringTable.GetString(2084776) & NText & StringTable.GetString(2108442) & NText & StringTable.GetString(2077861)
                    Case 3
                        NStatement = StringTable.GetString(2084776) & NText & StringTable.GetString(2108442) & NText & StringTable.GetString(2108577) & NText & StringTable.GetString(2084678) & NText & StringTable.GetString(2077861)
                    Case 4
                        NStatement = StringTable.GetString(2109232) & NText & StringTable.GetString(2109219) & NText & StringTable.GetString(2077861)
                    Case 5
                        NStatement = StringTable.GetString(2108682)
                End Select

        End Select

    End Sub

End Module
