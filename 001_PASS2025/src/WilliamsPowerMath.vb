''' <summary>
''' Computes a power value for a many-to-one comparison design and solves backwards for the sample
''' size N or the effect Delta that reaches a target power. All state is carried in a
''' PassStructures.WilliamsStructure passed ByRef. LoadParameters fills it from one column of a
''' table and sets Power from Beta, so that Power is the target that BisectN and BisectDelta later
''' aim at. SolvePower turns N, Delta and Sigma into a z value, using the critical coefficient from
''' ComputeCoefficient, and maps z through ApproximationMath.StandardNormalCdf. Each bisection
''' routine first grows a bracket geometrically, then halves it with repeated SolvePower calls on a
''' deep copy, and finally writes the solved field back and re-solves the caller's structure.
''' </summary>
Friend Module WilliamsPowerMath
    ''' <summary>
    ''' Evaluates a quadratic-over-quadratic rational function of x, (a ± b·x ± c·x²) / (K0 ± d·x ±
    ''' e·x²), where the signs are fixed per branch in the code. The five table entries for
    ''' alphaType a and comparison offset k start at index 739 + 45·a + 5·k; for example a = 1, k =
    ''' 0 gives entries 784 to 788, and a = 3, k = 8 gives entries 914 to 918.
    ''' </summary>
    Public Function ComputeCoefficient(ByVal alphaType As Integer, ByVal comparisons As Integer, ByVal df As Integer) As Double
        ' This default is returned unchanged when alphaType is not 0 to 3, or when the comparison
        ' offset falls outside 0 to 8.
        Dim result As Double = ConstantTable2.ConstantKeyValue(5)
        ' For df above ConstantHashValue(0), x is ConstantKeyValue(0)/df, so x shrinks toward zero
        ' as df grows and the coefficient tends to its constant term over ConstantKeyValue(0). At
        ' or below that threshold, x is ConstantKeyValue(0) itself and no division takes place.
        Dim x As Double = If(df > ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantKeyValue(0) / df, ConstantTable2.ConstantKeyValue(0))
        Dim x2 = x * x
        Select Case alphaType
            Case 0
                ' Subtracting ConstantHashValue(2) shifts the comparisons count onto the case
                ' range 0 to 8. A count outside that window matches no case and leaves the default
                ' result in place.
                Select Case comparisons - ConstantTable2.ConstantHashValue(2)
                    Case 0
                        result = (ConstantTable2.ConstantKeyValue(739) + ConstantTable2.ConstantKeyValue(740) * x + ConstantTable2.ConstantKeyValue(741) * x2) / (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(742) * x - ConstantTable2.ConstantKeyValue(743) * x2)
                    Case 1
                        result = (ConstantTable2.ConstantKeyValue(744) + ConstantTable2.ConstantKeyValue(745) * x + ConstantTable2.ConstantKeyValue(746) * x2) / (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(747) * x - ConstantTable2.ConstantKeyValue(748) * x2)
                    Case 2
                        result = (ConstantTable2.ConstantKeyValue(749) - ConstantTable2.ConstantKeyValue(750) * x + ConstantTable2.ConstantKeyValue(751) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(752) * x + ConstantTable2.ConstantKeyValue(753) * x2)
                    Case 3
                        result = (ConstantTable2.ConstantKeyValue(754) - ConstantTable2.ConstantKeyValue(755) * x - ConstantTable2.ConstantKeyValue(756) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(757) * x + ConstantTable2.ConstantKeyValue(758) * x2)
                    Case 4
                        result = (ConstantTable2.ConstantKeyValue(759) - ConstantTable2.ConstantKeyValue(760) * x - ConstantTable2.ConstantKeyValue(761) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(762) * x + ConstantTable2.ConstantKeyValue(763) * x2)
                    Case 5
                        result = (ConstantTable2.ConstantKeyValue(764) - ConstantTable2.ConstantKeyValue(765) * x + ConstantTable2.ConstantKeyValue(766) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(767) * x + ConstantTable2.ConstantKeyValue(768) * x2)
                    Case 6
                        result = (ConstantTable2.ConstantKeyValue(769) + ConstantTable2.ConstantKeyValue(770) * x + ConstantTable2.ConstantKeyValue(771) * x2) / (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(772) * x - ConstantTable2.ConstantKeyValue(773) * x2)
                    Case 7
                        result = (ConstantTable2.ConstantKeyValue(774) + ConstantTable2.ConstantKeyValue(775) * x + ConstantTable2.ConstantKeyValue(776) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(777) * x - ConstantTable2.ConstantKeyValue(778) * x2)
                    Case 8
                        result = (ConstantTable2.ConstantKeyValue(779) + ConstantTable2.ConstantKeyValue(780) * x + ConstantTable2.ConstantKeyValue(781) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(782) * x + ConstantTable2.ConstantKeyValue(783) * x2)
                End Select
            ' Same layout as the alphaType 0 block, using table entries 784 to 828.
            Case 1
                Select Case comparisons - ConstantTable2.ConstantHashValue(2)
                    Case 0
                        result = (ConstantTable2.ConstantKeyValue(784) - ConstantTable2.ConstantKeyValue(785) * x + ConstantTable2.ConstantKeyValue(786) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(787) * x + ConstantTable2.ConstantKeyValue(788) * x2)
                    Case 1
                        result = (ConstantTable2.ConstantKeyValue(789) + ConstantTable2.ConstantKeyValue(790) * x + ConstantTable2.ConstantKeyValue(791) * x2) / (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(792) * x - ConstantTable2.ConstantKeyValue(793) * x2)
                    Case 2
                        result = (ConstantTable2.ConstantKeyValue(794) - ConstantTable2.ConstantKeyValue(795) * x + ConstantTable2.ConstantKeyValue(796) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(797) * x + ConstantTable2.ConstantKeyValue(798) * x2)
                    Case 3
                        result = (ConstantTable2.ConstantKeyValue(799) - ConstantTable2.ConstantKeyValue(800) * x + ConstantTable2.ConstantKeyValue(801) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(802) * x + ConstantTable2.ConstantKeyValue(803) * x2)
                    Case 4
                        result = (ConstantTable2.ConstantKeyValue(804) + ConstantTable2.ConstantKeyValue(805) * x + ConstantTable2.ConstantKeyValue(806) * x2) / (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(807) * x - ConstantTable2.ConstantKeyValue(808) * x2)
                    Case 5
                        result = (ConstantTable2.ConstantKeyValue(809) + ConstantTable2.ConstantKeyValue(810) * x + ConstantTable2.ConstantKeyValue(811) * x2) / (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(812) * x - ConstantTable2.ConstantKeyValue(813) * x2)
                    Case 6
                        result = (ConstantTable2.ConstantKeyValue(814) - ConstantTable2.ConstantKeyValue(815) * x + ConstantTable2.ConstantKeyValue(816) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(817) * x + ConstantTable2.ConstantKeyValue(818) * x2)
                    Case 7
                        result = (ConstantTable2.ConstantKeyValue(819) + ConstantTable2.ConstantKeyValue(820) * x + ConstantTable2.ConstantKeyValue(821) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(822) * x + ConstantTable2.ConstantKeyValue(823) * x2)
                    Case 8
                        result = (ConstantTable2.ConstantKeyValue(824) + ConstantTable2.ConstantKeyValue(825) * x + ConstantTable2.ConstantKeyValue(826) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(827) * x + ConstantTable2.ConstantKeyValue(828) * x2)
                End Select
            ' Same layout, using entries 829 to 873. In this block every case except case 1
            ' subtracts the linear numerator term.
            Case 2
                Select Case comparisons - ConstantTable2.ConstantHashValue(2)
                    Case 0
                        result = (ConstantTable2.ConstantKeyValue(829) - ConstantTable2.ConstantKeyValue(830) * x - ConstantTable2.ConstantKeyValue(831) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(832) * x + ConstantTable2.ConstantKeyValue(833) * x2)
                    Case 1
                        result = (ConstantTable2.ConstantKeyValue(834) + ConstantTable2.ConstantKeyValue(835) * x + ConstantTable2.ConstantKeyValue(836) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(837) * x - ConstantTable2.ConstantKeyValue(838) * x2)
                    Case 2
                        result = (ConstantTable2.ConstantKeyValue(839) - ConstantTable2.ConstantKeyValue(840) * x + ConstantTable2.ConstantKeyValue(841) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(842) * x + ConstantTable2.ConstantKeyValue(843) * x2)
                    Case 3
                        result = (ConstantTable2.ConstantKeyValue(844) - ConstantTable2.ConstantKeyValue(845) * x + ConstantTable2.ConstantKeyValue(846) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(847) * x + ConstantTable2.ConstantKeyValue(848) * x2)
                    Case 4
                        result = (ConstantTable2.ConstantKeyValue(849) - ConstantTable2.ConstantKeyValue(850) * x + ConstantTable2.ConstantKeyValue(851) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(852) * x + ConstantTable2.ConstantKeyValue(853) * x2)
                    Case 5
                        result = (ConstantTable2.ConstantKeyValue(854) - ConstantTable2.ConstantKeyValue(855) * x + ConstantTable2.ConstantKeyValue(856) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(857) * x + ConstantTable2.ConstantKeyValue(858) * x2)
                    Case 6
                        result = (ConstantTable2.ConstantKeyValue(859) - ConstantTable2.ConstantKeyValue(860) * x + ConstantTable2.ConstantKeyValue(861) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(862) * x + ConstantTable2.ConstantKeyValue(863) * x2)
                    Case 7
                        result = (ConstantTable2.ConstantKeyValue(864) - ConstantTable2.ConstantKeyValue(865) * x + ConstantTable2.ConstantKeyValue(866) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(867) * x + ConstantTable2.ConstantKeyValue(868) * x2)
                    Case 8
                        result = (ConstantTable2.ConstantKeyValue(869) - ConstantTable2.ConstantKeyValue(870) * x + ConstantTable2.ConstantKeyValue(871) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(872) * x + ConstantTable2.ConstantKeyValue(873) * x2)
                End Select
            ' Same layout, using entries 874 to 918.
            Case 3
                Select Case comparisons - ConstantTable2.ConstantHashValue(2)
                    Case 0
                        result = (ConstantTable2.ConstantKeyValue(874) - ConstantTable2.ConstantKeyValue(875) * x + ConstantTable2.ConstantKeyValue(876) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(877) * x + ConstantTable2.ConstantKeyValue(878) * x2)
                    Case 1
                        result = (ConstantTable2.ConstantKeyValue(879) + ConstantTable2.ConstantKeyValue(880) * x + ConstantTable2.ConstantKeyValue(881) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(882) * x + ConstantTable2.ConstantKeyValue(883) * x2)
                    Case 2
                        result = (ConstantTable2.ConstantKeyValue(884) + ConstantTable2.ConstantKeyValue(885) * x + ConstantTable2.ConstantKeyValue(886) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(887) * x - ConstantTable2.ConstantKeyValue(888) * x2)
                    Case 3
                        result = (ConstantTable2.ConstantKeyValue(889) - ConstantTable2.ConstantKeyValue(890) * x + ConstantTable2.ConstantKeyValue(891) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(892) * x + ConstantTable2.ConstantKeyValue(893) * x2)
                    Case 4
                        result = (ConstantTable2.ConstantKeyValue(894) + ConstantTable2.ConstantKeyValue(895) * x + ConstantTable2.ConstantKeyValue(896) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(897) * x + ConstantTable2.ConstantKeyValue(898) * x2)
                    Case 5
                        result = (ConstantTable2.ConstantKeyValue(899) + ConstantTable2.ConstantKeyValue(900) * x + ConstantTable2.ConstantKeyValue(901) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(902) * x + ConstantTable2.ConstantKeyValue(903) * x2)
                    Case 6
                        result = (ConstantTable2.ConstantKeyValue(904) + ConstantTable2.ConstantKeyValue(905) * x + ConstantTable2.ConstantKeyValue(906) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(907) * x + ConstantTable2.ConstantKeyValue(908) * x2)
                    Case 7
                        result = (ConstantTable2.ConstantKeyValue(909) - ConstantTable2.ConstantKeyValue(910) * x + ConstantTable2.ConstantKeyValue(911) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(912) * x + ConstantTable2.ConstantKeyValue(913) * x2)
                    Case 8
                        result = (ConstantTable2.ConstantKeyValue(914) - ConstantTable2.ConstantKeyValue(915) * x + ConstantTable2.ConstantKeyValue(916) * x2) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(917) * x + ConstantTable2.ConstantKeyValue(918) * x2)
                End Select
        End Select
        Return result
    End Function

    ''' <summary>
    ''' Reads one column of the two-dimensional table, with each field's row chosen by a
    ''' ConstantHashValue index. The table's own power row is not read; Power is rebuilt from Beta
    ''' at the end.
    ''' </summary>
    Public Sub LoadParameters(ByRef column As Integer, ByRef ws As PassStructures.WilliamsStructure, ByRef table As Double(,))
        ws.Delta = table(ConstantTable2.ConstantHashValue(1), column)
        ws.Sigma = table(ConstantTable2.ConstantHashValue(2), column)
        ' CInt rounds the stored Double to the nearest Integer, with halves going to the even
        ' neighbour, so 4.5 becomes 4.
        ws.GroupCount = CInt(table(ConstantTable2.ConstantHashValue(12), column))
        ws.N = table(ConstantTable2.ConstantHashValue(7), column)
        ws.Alpha = table(ConstantTable2.ConstantHashValue(15), column)
        ws.Beta = table(ConstantTable2.ConstantHashValue(8), column)
        ' N is raised to at least ConstantKeyValue(0). This keeps the later N −
        ' ConstantKeyValue(0) term in SolvePower from going negative for table input.
        If ws.N < ConstantTable2.ConstantKeyValue(0) Then
            ws.N = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Power is derived from Beta rather than taken from the table. The bisection routines use
        ' this Power as their target.
        ws.Power = ConstantTable2.ConstantKeyValue(0) - ws.Beta
    End Sub

    Public Sub SolvePower(ByRef ws As PassStructures.WilliamsStructure)
        ' The number of comparisons is the group count minus ConstantHashValue(1).
        ' ComputeCoefficient then offsets it again to pick its branch.
        Dim comparisons As Integer = ws.GroupCount - ConstantTable2.ConstantHashValue(1)
        Dim df As Integer
        ' df is GroupCount·(N − ConstantKeyValue(0)), rounded by CInt. A fractional N from
        ' BisectDelta's input therefore still yields an integer df. A product outside the Integer
        ' range makes CInt throw OverflowException.
        df = CInt(ws.GroupCount * (ws.N - ConstantTable2.ConstantKeyValue(0)))
        ' Power is only computed when df reaches ConstantHashValue(15). Smaller df takes the Else
        ' branch with fixed values.
        If df >= ConstantTable2.ConstantHashValue(15) Then
            ' A zero Sigma or N makes this Double division give infinity or NaN, not an exception,
            ' and that value is passed on to StandardNormalCdf.
            Dim z As Double = ComputeCoefficient(ws.AlphaType, comparisons, df) - ws.Delta / (ws.Sigma * Math.Sqrt(ConstantTable2.ConstantKeyValue(8) / ws.N))
            ' Power is the upper tail ConstantKeyValue(0) − Φ(z). A larger Delta or N makes the
            ' subtracted effect term larger, which lowers z and raises Power; this monotonic link
            ' is what both bisection routines rely on.
            ws.Power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(z)
            ' Beta is rewritten as the complement of Power, so the two fields stay consistent
            ' after every solve.
            ws.Beta = ConstantTable2.ConstantKeyValue(0) - ws.Power
        Else
            ' When df is too small, Power and Beta get these fixed values instead of a computed
            ' result.
            ws.Power = ConstantTable2.ConstantKeyValue(5)
            ws.Beta = ConstantTable2.ConstantKeyValue(0)
        End If
    End Sub

    ''' <summary>
    ''' Searches for the N whose Power reaches ws.Power, the target set by LoadParameters. The
    ''' bisection phase rounds each trial N to an integer and returns the upper end of the final
    ''' bracket.
    ''' </summary>
    Public Sub BisectN(ByRef ws As PassStructures.WilliamsStructure)
        Dim low As Double = ConstantTable2.ConstantKeyValue(26)
        Dim high As Double = ConstantTable2.ConstantKeyValue(19)
        ' Trials run on a deep copy, so ws keeps its inputs and target Power until the result is
        ' written back at the end.
        Dim trial As PassStructures.WilliamsStructure = WindowHelpers.DeepCopy(ws)
        Dim found As Integer = ConstantTable2.ConstantHashValue(0)
        ' In the expanding phase, low keeps the last N that missed the target and high keeps
        ' growing, so [low, high] brackets the answer once a hit is found. It stops after
        ' ConstantHashValue(541) tries or once low passes GlobalState.SampleSizeCeiling.
        For n = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            ' The first try uses ConstantKeyValue(19) as N. If it already meets the target, low
            ' keeps its start value ConstantKeyValue(26) as the lower end of the bracket.
            trial.N = high
            SolvePower(trial)
            If trial.Power >= ws.Power Then
                high = trial.N
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                ' On a miss, the bracket grows geometrically by the factor ConstantKeyValue(20),
                ' and the N that missed becomes the new lower end.
                high *= ConstantTable2.ConstantKeyValue(20)
                low = trial.N
                If low > GlobalState.SampleSizeCeiling Then Exit For
            End If
        Next n
        If found = ConstantTable2.ConstantHashValue(1) Then
            ' These start values stay in place until the matching side is first updated by a
            ' trial. This keeps the gap test at the end of each pass from stopping the loop before
            ' a real power difference exists.
            Dim highPower As Double = ConstantTable2.ConstantKeyValue(20)
            Dim lowPower As Double = ConstantTable2.ConstantKeyValue(27)
            For n = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                ' When the bracket width equals ConstantKeyValue(5), the loop stops with high as
                ' it is. When it equals ConstantKeyValue(0), high is taken directly. Exit For
                ' skips the SolvePower call below, and the final solve after the loop covers it.
                Select Case high - low
                    Case ConstantTable2.ConstantKeyValue(5)
                        Exit For
                    Case ConstantTable2.ConstantKeyValue(0)
                        trial.N = high
                        Exit For
                    Case Else
                        ' The midpoint is rounded by CInt with halves going to even, so a quotient
                        ' of 12.5 tries N = 12. This keeps every tried N on the integer grid.
                        trial.N = CInt((low + high) / ConstantTable2.ConstantKeyValue(8))
                End Select
                SolvePower(trial)
                Select Case trial.Power
                    ' A trial that meets the target becomes the new upper end. So high always
                    ' holds an N known to reach ws.Power, and low one known to fall short, once
                    ' low has been tried.
                    Case Is >= ws.Power
                        high = trial.N
                        highPower = trial.Power
                    Case Else
                        low = trial.N
                        lowPower = trial.Power
                End Select
                ' Halving continues while the power gap between the bracket ends is at least
                ' ConstantKeyValue(29), up to ConstantHashValue(32) passes. Otherwise the loop
                ' ends.
                If highPower - lowPower >= ConstantTable2.ConstantKeyValue(29) Then Continue For
                Exit For
            Next n
            ' The caller receives the upper end of the bracket. It is then re-solved, so ws.Power
            ' reports the power actually reached at that N rather than the target.
            ws.N = high
            SolvePower(ws)
        Else
            ' When no bracket was found, N, Alpha, Power and Beta are all set to
            ' ConstantKeyValue(9).
            ws.N = ConstantTable2.ConstantKeyValue(9)
            ws.Alpha = ConstantTable2.ConstantKeyValue(9)
            ws.Power = ConstantTable2.ConstantKeyValue(9)
            ws.Beta = ConstantTable2.ConstantKeyValue(9)
        End If
        ' Beta is settled after either branch. It copies the ConstantKeyValue(9) value when Power
        ' holds it, including the case where a solved Power happens to equal that value; otherwise
        ' it is the complement of Power.
        Select Case ws.Power
            Case ConstantTable2.ConstantKeyValue(9)
                ws.Beta = ConstantTable2.ConstantKeyValue(9)
            Case Else
                ws.Beta = ConstantTable2.ConstantKeyValue(0) - ws.Power
        End Select
    End Sub

    ''' <summary>
    ''' Works the same way as BisectN, but solves for Delta. Delta is not rounded during bisection,
    ''' and the expanding phase has no GlobalState.SampleSizeCeiling bound, only the ConstantHashValue(541) try
    ''' limit.
    ''' </summary>
    Public Sub BisectDelta(ByRef ws As PassStructures.WilliamsStructure)
        Dim low As Double = ConstantTable2.ConstantKeyValue(26)
        Dim high As Double = ConstantTable2.ConstantKeyValue(19)
        ' As in BisectN, trials use a deep copy so that the target in ws.Power stays fixed
        ' throughout the search.
        Dim trial As PassStructures.WilliamsStructure = WindowHelpers.DeepCopy(ws)
        Dim found As Integer = ConstantTable2.ConstantHashValue(0)
        For n = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(541)
            ' Each expanding try sets Delta to the current upper end. Because Power rises with
            ' Delta, the first hit closes the bracket.
            trial.Delta = high
            SolvePower(trial)
            If trial.Power >= ws.Power Then
                high = trial.Delta
                found = ConstantTable2.ConstantHashValue(1)
                Exit For
            Else
                high *= ConstantTable2.ConstantKeyValue(20)
                ' The Delta that missed becomes the lower end, while high grows by the factor
                ' ConstantKeyValue(20).
                low = trial.Delta
            End If
        Next n
        ' The halving phase has no width-based exit like BisectN's Select Case. It ends only on
        ' the power-gap test or after ConstantHashValue(32) passes.
        If found = ConstantTable2.ConstantHashValue(1) Then
            Dim highPower As Double = ConstantTable2.ConstantKeyValue(20)
            Dim lowPower As Double = ConstantTable2.ConstantKeyValue(27)
            For n = ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(32)
                trial.Delta = (low + high) / ConstantTable2.ConstantKeyValue(8)
                SolvePower(trial)
                Select Case trial.Power
                    Case Is >= ws.Power
                        high = trial.Delta
                        highPower = trial.Power
                    Case Else
                        low = trial.Delta
                        lowPower = trial.Power
                End Select
                If highPower - lowPower >= ConstantTable2.ConstantKeyValue(29) Then Continue For
                Exit For
            Next n
            ' The upper end of the bracket is written back, and ws is re-solved so Power and Beta
            ' describe that Delta.
            ws.Delta = high
            SolvePower(ws)
        Else
            ' When no bracket was found, Delta, Alpha, Power and Beta are all set to
            ' ConstantKeyValue(9).
            ws.Delta = ConstantTable2.ConstantKeyValue(9)
            ws.Alpha = ConstantTable2.ConstantKeyValue(9)
            ws.Power = ConstantTable2.ConstantKeyValue(9)
            ws.Beta = ConstantTable2.ConstantKeyValue(9)
        End If
        ' Beta follows the same rule as at the end of BisectN: it stays ConstantKeyValue(9)
        ' alongside that Power value, and otherwise is the complement of Power.
        Select Case ws.Power
            Case ConstantTable2.ConstantKeyValue(9)
                ws.Beta = ConstantTable2.ConstantKeyValue(9)
            Case Else
                ws.Beta = ConstantTable2.ConstantKeyValue(0) - ws.Power
        End Select
    End Sub
End Module
