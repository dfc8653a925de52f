' Normality tests and a power simulation that share cached state in
' GlobalState.States(ConstantHashValue(0)). InitializeNormalityState fills coefficient tables once
' and rebuilds the order-statistic weights whenever the sample size changes. ShapiroWilkTest and
' AndersonDarlingPValue read those tables, so it must run before either of them.
' RunSimulationTrials drives the simulation: PrepareTestSettings stores size and alpha, each trial
' draws a sample, and EvaluateTrialTests marks which tests could be formed and which rejected; the
' counts then become power and beta estimates with confidence limits. LoadSimulationParameters
' copies one column of inputs into the simulation record, applies overrides through
' SyncSimParameters and derives critical values in ComputePowerTerms.
Partial Friend Module StatisticsHelpers
    ''' <summary>
    ''' Maps xp to q and p. Each comes from a quadratic in a scaled log of xp, which is then used as
    ''' an exponent of ConstantKeyValue(20) and shifted by ConstantKeyValue(933). Both outputs are
    ''' written on every path, so callers need not preset them.
    ''' </summary>
    Public Sub ComputeLogTransformParams(ByRef xp As Double, ByRef q As Double, ByRef p As Double)
        Dim xt As Double
        ' Below the ConstantKeyValue(8) threshold the log transform is skipped, and both outputs
        ' get the same fixed value, ConstantKeyValue(0).
        If xp < ConstantTable2.ConstantKeyValue(8) Then
            q = ConstantTable2.ConstantKeyValue(0)
            p = ConstantTable2.ConstantKeyValue(0)
            Exit Sub
        End If
        ' xt is the natural log of xp less ConstantKeyValue(0), divided by ConstantKeyValue(929).
        ' It is the single variable of every quadratic below, so changing this scaling changes q
        ' and p together.
        xt = Math.Log(xp - ConstantTable2.ConstantKeyValue(0)) / ConstantTable2.ConstantKeyValue(929)
        ' q starts as a − b·xt + c·xt², with the linear term subtracted. For example, coefficients
        ' 1, 2, 3 and xt = 0.5 give 1 − 1 + 0.75 = 0.75 before exponentiation.
        q = ConstantTable2.ConstantKeyValue(930) - ConstantTable2.ConstantKeyValue(931) * xt + ConstantTable2.ConstantKeyValue(932) * xt * xt
        ' The quadratic is an exponent, not the result: q becomes ConstantKeyValue(20) raised to
        ' it, plus the offset ConstantKeyValue(933). p receives the same offset below.
        q = (ConstantTable2.ConstantKeyValue(20) ^ q) + ConstantTable2.ConstantKeyValue(933)
        ' p uses one of two coefficient sets, split at xp = ConstantKeyValue(6); an xp exactly at
        ' the split takes the second set.
        If xp < ConstantTable2.ConstantKeyValue(6) Then
            p = ConstantTable2.ConstantKeyValue(934) - ConstantTable2.ConstantKeyValue(935) * xt + ConstantTable2.ConstantKeyValue(936) * xt * xt
        Else
            p = ConstantTable2.ConstantKeyValue(937) - ConstantTable2.ConstantKeyValue(938) * xt + ConstantTable2.ConstantKeyValue(939) * xt * xt
        End If
        ' Applies the same exponentiation and offset as for q to whichever p polynomial was
        ' chosen.
        p = (ConstantTable2.ConstantKeyValue(20) ^ p) + ConstantTable2.ConstantKeyValue(933)
    End Sub

    ''' <summary>
    ''' Returns the four coefficients a_, b, c_ and D_ for size N. Exact sizes map to a stored row.
    ''' Sizes inside a range are linearly interpolated between the row of the exact case just before
    ''' the range and the row of the exact case just after it. N is only read, and a size matched by
    ''' no case keeps the defaults set first.
    ''' </summary>
    Public Sub LookupCoefficientRow(ByRef N As Integer, ByRef a_ As Double, ByRef b As Double, ByRef c_ As Double, ByRef D_ As Double)
        Dim HighD As Double
        Dim HighC As Double
        Dim HighB As Double
        Dim HighA As Double
        Dim LowD As Double
        Dim LowC As Double
        Dim LowB As Double
        Dim LowA As Double

        ' These are the defaults for any N that no Case matches: a_ and b get ConstantKeyValue(5),
        ' c_ gets ConstantKeyValue(690) and D_ gets ConstantKeyValue(6).
        a_ = ConstantTable2.ConstantKeyValue(5)
        b = ConstantTable2.ConstantKeyValue(5)
        c_ = ConstantTable2.ConstantKeyValue(690)
        D_ = ConstantTable2.ConstantKeyValue(6)
        ' Select Case takes the first Case that matches, so the order of the exact sizes and
        ' ranges decides which row wins if any overlap. When adding a size, keep each range
        ' between the two exact cases whose rows it interpolates.
        Select Case N
            Case ConstantTable2.ConstantHashValue(12)
                a_ = ConstantTable2.ConstantKeyValue(941)
                b = ConstantTable2.ConstantKeyValue(942)
                c_ = ConstantTable2.ConstantKeyValue(943)
                D_ = ConstantTable2.ConstantKeyValue(8)
            Case ConstantTable2.ConstantHashValue(7)
                a_ = ConstantTable2.ConstantKeyValue(944)
                b = ConstantTable2.ConstantKeyValue(945)
                c_ = ConstantTable2.ConstantKeyValue(946)
                D_ = ConstantTable2.ConstantKeyValue(947)
            Case ConstantTable2.ConstantHashValue(15)
                a_ = ConstantTable2.ConstantKeyValue(948)
                b = ConstantTable2.ConstantKeyValue(338)
                c_ = ConstantTable2.ConstantKeyValue(949)
                D_ = ConstantTable2.ConstantKeyValue(950)
            Case ConstantTable2.ConstantHashValue(8)
                a_ = ConstantTable2.ConstantKeyValue(951)
                b = ConstantTable2.ConstantKeyValue(952)
                c_ = ConstantTable2.ConstantKeyValue(953)
                D_ = ConstantTable2.ConstantKeyValue(954)
            Case ConstantTable2.ConstantHashValue(6)
                a_ = ConstantTable2.ConstantKeyValue(955)
                b = ConstantTable2.ConstantKeyValue(196)
                c_ = ConstantTable2.ConstantKeyValue(956)
                D_ = ConstantTable2.ConstantKeyValue(957)
            Case ConstantTable2.ConstantHashValue(24)
                a_ = ConstantTable2.ConstantKeyValue(958)
                b = ConstantTable2.ConstantKeyValue(12)
                c_ = ConstantTable2.ConstantKeyValue(959)
                D_ = ConstantTable2.ConstantKeyValue(960)
            Case ConstantTable2.ConstantHashValue(25)
                a_ = ConstantTable2.ConstantKeyValue(961)
                b = ConstantTable2.ConstantKeyValue(962)
                c_ = ConstantTable2.ConstantKeyValue(963)
                D_ = ConstantTable2.ConstantKeyValue(964)
            Case ConstantTable2.ConstantHashValue(4)
                a_ = ConstantTable2.ConstantKeyValue(962)
                b = ConstantTable2.ConstantKeyValue(965)
                c_ = ConstantTable2.ConstantKeyValue(966)
                D_ = ConstantTable2.ConstantKeyValue(967)
            Case ConstantTable2.ConstantHashValue(3)
                a_ = ConstantTable2.ConstantKeyValue(968)
                b = ConstantTable2.ConstantKeyValue(969)
                c_ = ConstantTable2.ConstantKeyValue(214)
                D_ = ConstantTable2.ConstantKeyValue(970)
            Case ConstantTable2.ConstantHashValue(31)
                a_ = ConstantTable2.ConstantKeyValue(971)
                b = ConstantTable2.ConstantKeyValue(70)
                c_ = ConstantTable2.ConstantKeyValue(972)
                D_ = ConstantTable2.ConstantKeyValue(973)
            Case ConstantTable2.ConstantHashValue(48)
                a_ = ConstantTable2.ConstantKeyValue(974)
                b = ConstantTable2.ConstantKeyValue(975)
                c_ = ConstantTable2.ConstantKeyValue(50)
                D_ = ConstantTable2.ConstantKeyValue(976)
            Case ConstantTable2.ConstantHashValue(18)
                a_ = ConstantTable2.ConstantKeyValue(977)
                b = ConstantTable2.ConstantKeyValue(978)
                c_ = ConstantTable2.ConstantKeyValue(979)
                D_ = ConstantTable2.ConstantKeyValue(980)
            Case ConstantTable2.ConstantHashValue(67)
                a_ = ConstantTable2.ConstantKeyValue(981)
                b = ConstantTable2.ConstantKeyValue(529)
                c_ = ConstantTable2.ConstantKeyValue(982)
                D_ = ConstantTable2.ConstantKeyValue(983)
            Case ConstantTable2.ConstantHashValue(26)
                a_ = ConstantTable2.ConstantKeyValue(984)
                b = ConstantTable2.ConstantKeyValue(985)
                c_ = ConstantTable2.ConstantKeyValue(986)
                D_ = ConstantTable2.ConstantKeyValue(987)
            Case ConstantTable2.ConstantHashValue(68)
                a_ = ConstantTable2.ConstantKeyValue(529)
                b = ConstantTable2.ConstantKeyValue(988)
                c_ = ConstantTable2.ConstantKeyValue(989)
                D_ = ConstantTable2.ConstantKeyValue(990)
            Case ConstantTable2.ConstantHashValue(64)
                a_ = ConstantTable2.ConstantKeyValue(985)
                b = ConstantTable2.ConstantKeyValue(159)
                c_ = ConstantTable2.ConstantKeyValue(987)
                D_ = ConstantTable2.ConstantKeyValue(991)
            Case ConstantTable2.ConstantHashValue(121)
                a_ = ConstantTable2.ConstantKeyValue(992)
                b = ConstantTable2.ConstantKeyValue(993)
                c_ = ConstantTable2.ConstantKeyValue(994)
                D_ = ConstantTable2.ConstantKeyValue(995)
            Case ConstantTable2.ConstantHashValue(65)
                a_ = ConstantTable2.ConstantKeyValue(996)
                b = ConstantTable2.ConstantKeyValue(997)
                c_ = ConstantTable2.ConstantKeyValue(998)
                D_ = ConstantTable2.ConstantKeyValue(999)
            ' Every range below follows one pattern. Low is the row of the exact case just above,
            ' High is the row of the exact case just below, and each value is Low + (High −
            ' Low)/divisor × (N − anchor), where anchor is the size of that preceding exact case.
            ' For example, LowA = 10, HighA = 14, a divisor of 4 and N three past the anchor give
            ' a_ = 10 + 1 × 3 = 13.
            Case ConstantTable2.ConstantHashValue(41) To ConstantTable2.ConstantHashValue(87)
                LowA = ConstantTable2.ConstantKeyValue(996)
                LowB = ConstantTable2.ConstantKeyValue(997)
                LowC = ConstantTable2.ConstantKeyValue(998)
                LowD = ConstantTable2.ConstantKeyValue(999)
                HighA = ConstantTable2.ConstantKeyValue(1000)
                HighB = ConstantTable2.ConstantKeyValue(1001)
                HighC = ConstantTable2.ConstantKeyValue(1002)
                HighD = ConstantTable2.ConstantKeyValue(1003)
                ' N − ConstantHashValue(65) counts how far N lies past the exact case above. The
                ' divisor is the span assumed between the two anchor sizes, so a step equal to
                ' that span yields exactly HighA.
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(65))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(65))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(65))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(65))
            ' Must keep the same four constants as the High row of the range above; if one is
            ' edited without the other, the coefficients jump at this size.
            Case ConstantTable2.ConstantHashValue(88)
                a_ = ConstantTable2.ConstantKeyValue(1000)
                b = ConstantTable2.ConstantKeyValue(1001)
                c_ = ConstantTable2.ConstantKeyValue(1002)
                D_ = ConstantTable2.ConstantKeyValue(1003)
            Case ConstantTable2.ConstantHashValue(66) To ConstantTable2.ConstantHashValue(102)
                LowA = ConstantTable2.ConstantKeyValue(1000)
                LowB = ConstantTable2.ConstantKeyValue(1001)
                LowC = ConstantTable2.ConstantKeyValue(1002)
                LowD = ConstantTable2.ConstantKeyValue(1003)
                HighA = ConstantTable2.ConstantKeyValue(1004)
                HighB = ConstantTable2.ConstantKeyValue(1005)
                HighC = ConstantTable2.ConstantKeyValue(1006)
                HighD = ConstantTable2.ConstantKeyValue(1007)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(88))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(88))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(88))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(88))
            Case ConstantTable2.ConstantHashValue(107)
                a_ = ConstantTable2.ConstantKeyValue(1004)
                b = ConstantTable2.ConstantKeyValue(1005)
                c_ = ConstantTable2.ConstantKeyValue(1006)
                D_ = ConstantTable2.ConstantKeyValue(1007)
            Case ConstantTable2.ConstantHashValue(9) To ConstantTable2.ConstantHashValue(113)
                LowA = ConstantTable2.ConstantKeyValue(1004)
                LowB = ConstantTable2.ConstantKeyValue(1005)
                LowC = ConstantTable2.ConstantKeyValue(1006)
                LowD = ConstantTable2.ConstantKeyValue(1007)
                HighA = ConstantTable2.ConstantKeyValue(1008)
                HighB = ConstantTable2.ConstantKeyValue(1009)
                HighC = ConstantTable2.ConstantKeyValue(1010)
                HighD = ConstantTable2.ConstantKeyValue(1011)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(107))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(107))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(107))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(107))
            Case ConstantTable2.ConstantHashValue(19)
                a_ = ConstantTable2.ConstantKeyValue(1008)
                b = ConstantTable2.ConstantKeyValue(1009)
                c_ = ConstantTable2.ConstantKeyValue(1010)
                D_ = ConstantTable2.ConstantKeyValue(1011)
            Case ConstantTable2.ConstantHashValue(20) To ConstantTable2.ConstantHashValue(21)
                LowA = ConstantTable2.ConstantKeyValue(1008)
                LowB = ConstantTable2.ConstantKeyValue(1009)
                LowC = ConstantTable2.ConstantKeyValue(1010)
                LowD = ConstantTable2.ConstantKeyValue(1011)
                HighA = ConstantTable2.ConstantKeyValue(1012)
                HighB = ConstantTable2.ConstantKeyValue(1013)
                HighC = ConstantTable2.ConstantKeyValue(1014)
                HighD = ConstantTable2.ConstantKeyValue(1015)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(19))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(19))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(19))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(19))
            Case ConstantTable2.ConstantHashValue(147)
                a_ = ConstantTable2.ConstantKeyValue(1012)
                b = ConstantTable2.ConstantKeyValue(1013)
                c_ = ConstantTable2.ConstantKeyValue(1014)
                D_ = ConstantTable2.ConstantKeyValue(1015)
            Case ConstantTable2.ConstantHashValue(110) To ConstantTable2.ConstantHashValue(118)
                LowA = ConstantTable2.ConstantKeyValue(1012)
                LowB = ConstantTable2.ConstantKeyValue(1013)
                LowC = ConstantTable2.ConstantKeyValue(1014)
                LowD = ConstantTable2.ConstantKeyValue(1015)
                HighA = ConstantTable2.ConstantKeyValue(1016)
                ' HighB here comes from ConstantKeyValue(22), and the exact case after this range
                ' repeats it, so both places must change together.
                HighB = ConstantTable2.ConstantKeyValue(22)
                HighC = ConstantTable2.ConstantKeyValue(1017)
                HighD = ConstantTable2.ConstantKeyValue(1018)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(147))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(147))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(147))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(147))
            Case ConstantTable2.ConstantHashValue(108)
                a_ = ConstantTable2.ConstantKeyValue(1016)
                b = ConstantTable2.ConstantKeyValue(22)
                c_ = ConstantTable2.ConstantKeyValue(1017)
                D_ = ConstantTable2.ConstantKeyValue(1018)
            Case ConstantTable2.ConstantHashValue(109) To ConstantTable2.ConstantHashValue(119)
                LowA = ConstantTable2.ConstantKeyValue(1016)
                LowB = ConstantTable2.ConstantKeyValue(22)
                LowC = ConstantTable2.ConstantKeyValue(1017)
                LowD = ConstantTable2.ConstantKeyValue(1018)
                HighA = ConstantTable2.ConstantKeyValue(1019)
                HighB = ConstantTable2.ConstantKeyValue(1020)
                HighC = ConstantTable2.ConstantKeyValue(299)
                HighD = ConstantTable2.ConstantKeyValue(1021)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(108))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(108))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(108))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(108))
            Case ConstantTable2.ConstantHashValue(32)
                a_ = ConstantTable2.ConstantKeyValue(1019)
                b = ConstantTable2.ConstantKeyValue(1020)
                c_ = ConstantTable2.ConstantKeyValue(299)
                D_ = ConstantTable2.ConstantKeyValue(1021)
            Case ConstantTable2.ConstantHashValue(33) To ConstantTable2.ConstantHashValue(97)
                LowA = ConstantTable2.ConstantKeyValue(1019)
                LowB = ConstantTable2.ConstantKeyValue(1020)
                LowC = ConstantTable2.ConstantKeyValue(299)
                LowD = ConstantTable2.ConstantKeyValue(1021)
                HighA = ConstantTable2.ConstantKeyValue(214)
                HighB = ConstantTable2.ConstantKeyValue(250)
                HighC = ConstantTable2.ConstantKeyValue(1022)
                HighD = ConstantTable2.ConstantKeyValue(1023)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(32))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(32))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(32))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(32))
            Case ConstantTable2.ConstantHashValue(95)
                a_ = ConstantTable2.ConstantKeyValue(214)
                b = ConstantTable2.ConstantKeyValue(250)
                c_ = ConstantTable2.ConstantKeyValue(1022)
                D_ = ConstantTable2.ConstantKeyValue(1023)
            Case ConstantTable2.ConstantHashValue(258) To ConstantTable2.ConstantHashValue(101)
                LowA = ConstantTable2.ConstantKeyValue(214)
                LowB = ConstantTable2.ConstantKeyValue(250)
                LowC = ConstantTable2.ConstantKeyValue(1022)
                LowD = ConstantTable2.ConstantKeyValue(1023)
                HighA = ConstantTable2.ConstantKeyValue(1024)
                HighB = ConstantTable2.ConstantKeyValue(1025)
                HighC = ConstantTable2.ConstantKeyValue(1026)
                HighD = ConstantTable2.ConstantKeyValue(216)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(95))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(95))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(95))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(95))
            Case ConstantTable2.ConstantHashValue(206)
                a_ = ConstantTable2.ConstantKeyValue(1024)
                b = ConstantTable2.ConstantKeyValue(1025)
                c_ = ConstantTable2.ConstantKeyValue(1026)
                D_ = ConstantTable2.ConstantKeyValue(216)
            Case ConstantTable2.ConstantHashValue(648) To ConstantTable2.ConstantHashValue(92)
                LowA = ConstantTable2.ConstantKeyValue(1024)
                LowB = ConstantTable2.ConstantKeyValue(1025)
                LowC = ConstantTable2.ConstantKeyValue(1026)
                LowD = ConstantTable2.ConstantKeyValue(216)
                HighA = ConstantTable2.ConstantKeyValue(972)
                HighB = ConstantTable2.ConstantKeyValue(1027)
                HighC = ConstantTable2.ConstantKeyValue(1028)
                HighD = ConstantTable2.ConstantKeyValue(1029)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(206))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(206))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(206))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(206))
            Case ConstantTable2.ConstantHashValue(146)
                a_ = ConstantTable2.ConstantKeyValue(972)
                b = ConstantTable2.ConstantKeyValue(1027)
                c_ = ConstantTable2.ConstantKeyValue(1028)
                D_ = ConstantTable2.ConstantKeyValue(1029)
            Case ConstantTable2.ConstantHashValue(248) To ConstantTable2.ConstantHashValue(279)
                LowA = ConstantTable2.ConstantKeyValue(972)
                LowB = ConstantTable2.ConstantKeyValue(1027)
                LowC = ConstantTable2.ConstantKeyValue(1028)
                LowD = ConstantTable2.ConstantKeyValue(1029)
                HighA = ConstantTable2.ConstantKeyValue(1025)
                HighB = ConstantTable2.ConstantKeyValue(1030)
                HighC = ConstantTable2.ConstantKeyValue(1023)
                HighD = ConstantTable2.ConstantKeyValue(1031)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(146))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(146))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(146))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(146))
            Case ConstantTable2.ConstantHashValue(89)
                a_ = ConstantTable2.ConstantKeyValue(1025)
                b = ConstantTable2.ConstantKeyValue(1030)
                c_ = ConstantTable2.ConstantKeyValue(1023)
                D_ = ConstantTable2.ConstantKeyValue(1031)
            Case ConstantTable2.ConstantHashValue(93) To ConstantTable2.ConstantHashValue(198)
                LowA = ConstantTable2.ConstantKeyValue(1025)
                LowB = ConstantTable2.ConstantKeyValue(1030)
                LowC = ConstantTable2.ConstantKeyValue(1023)
                LowD = ConstantTable2.ConstantKeyValue(1031)
                HighA = ConstantTable2.ConstantKeyValue(1027)
                HighB = ConstantTable2.ConstantKeyValue(1032)
                HighC = ConstantTable2.ConstantKeyValue(1033)
                HighD = ConstantTable2.ConstantKeyValue(1034)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(89))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(89))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(89))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(89))
            Case ConstantTable2.ConstantHashValue(199)
                a_ = ConstantTable2.ConstantKeyValue(1027)
                b = ConstantTable2.ConstantKeyValue(1032)
                c_ = ConstantTable2.ConstantKeyValue(1033)
                D_ = ConstantTable2.ConstantKeyValue(1034)
            Case ConstantTable2.ConstantHashValue(221) To ConstantTable2.ConstantHashValue(1358)
                LowA = ConstantTable2.ConstantKeyValue(1027)
                LowB = ConstantTable2.ConstantKeyValue(1032)
                LowC = ConstantTable2.ConstantKeyValue(1033)
                LowD = ConstantTable2.ConstantKeyValue(1034)
                HighA = ConstantTable2.ConstantKeyValue(390)
                HighB = ConstantTable2.ConstantKeyValue(1035)
                HighC = ConstantTable2.ConstantKeyValue(1036)
                HighD = ConstantTable2.ConstantKeyValue(1037)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(199))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(199))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(199))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(199))
            Case ConstantTable2.ConstantHashValue(141)
                a_ = ConstantTable2.ConstantKeyValue(390)
                b = ConstantTable2.ConstantKeyValue(1035)
                c_ = ConstantTable2.ConstantKeyValue(1036)
                D_ = ConstantTable2.ConstantKeyValue(1037)
            Case ConstantTable2.ConstantHashValue(967) To ConstantTable2.ConstantHashValue(644)
                LowA = ConstantTable2.ConstantKeyValue(390)
                LowB = ConstantTable2.ConstantKeyValue(1035)
                LowC = ConstantTable2.ConstantKeyValue(1036)
                LowD = ConstantTable2.ConstantKeyValue(1037)
                HighA = ConstantTable2.ConstantKeyValue(979)
                HighB = ConstantTable2.ConstantKeyValue(224)
                HighC = ConstantTable2.ConstantKeyValue(1038)
                HighD = ConstantTable2.ConstantKeyValue(1039)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(141))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(141))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(141))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(141))
            Case ConstantTable2.ConstantHashValue(203)
                a_ = ConstantTable2.ConstantKeyValue(979)
                b = ConstantTable2.ConstantKeyValue(224)
                c_ = ConstantTable2.ConstantKeyValue(1038)
                D_ = ConstantTable2.ConstantKeyValue(1039)
            Case ConstantTable2.ConstantHashValue(204) To ConstantTable2.ConstantHashValue(166)
                LowA = ConstantTable2.ConstantKeyValue(979)
                LowB = ConstantTable2.ConstantKeyValue(224)
                LowC = ConstantTable2.ConstantKeyValue(1038)
                LowD = ConstantTable2.ConstantKeyValue(1039)
                HighA = ConstantTable2.ConstantKeyValue(1040)
                HighB = ConstantTable2.ConstantKeyValue(986)
                HighC = ConstantTable2.ConstantKeyValue(1041)
                HighD = ConstantTable2.ConstantKeyValue(1042)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(203))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(203))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(203))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(203))
            Case ConstantTable2.ConstantHashValue(98)
                a_ = ConstantTable2.ConstantKeyValue(1040)
                b = ConstantTable2.ConstantKeyValue(986)
                c_ = ConstantTable2.ConstantKeyValue(1041)
                D_ = ConstantTable2.ConstantKeyValue(1042)
            Case ConstantTable2.ConstantHashValue(45) To ConstantTable2.ConstantHashValue(209)
                LowA = ConstantTable2.ConstantKeyValue(1040)
                LowB = ConstantTable2.ConstantKeyValue(986)
                LowC = ConstantTable2.ConstantKeyValue(1041)
                LowD = ConstantTable2.ConstantKeyValue(1042)
                HighA = ConstantTable2.ConstantKeyValue(982)
                HighB = ConstantTable2.ConstantKeyValue(1043)
                HighC = ConstantTable2.ConstantKeyValue(1044)
                HighD = ConstantTable2.ConstantKeyValue(1045)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(98))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(98))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(98))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(98))
            Case ConstantTable2.ConstantHashValue(212)
                a_ = ConstantTable2.ConstantKeyValue(982)
                b = ConstantTable2.ConstantKeyValue(1043)
                c_ = ConstantTable2.ConstantKeyValue(1044)
                D_ = ConstantTable2.ConstantKeyValue(1045)
            Case ConstantTable2.ConstantHashValue(47) To ConstantTable2.ConstantHashValue(44)
                LowA = ConstantTable2.ConstantKeyValue(982)
                LowB = ConstantTable2.ConstantKeyValue(1043)
                LowC = ConstantTable2.ConstantKeyValue(1044)
                LowD = ConstantTable2.ConstantKeyValue(1045)
                HighA = ConstantTable2.ConstantKeyValue(980)
                HighB = ConstantTable2.ConstantKeyValue(989)
                HighC = ConstantTable2.ConstantKeyValue(135)
                HighD = ConstantTable2.ConstantKeyValue(1046)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(212))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(212))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(212))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(154) * (N - ConstantTable2.ConstantHashValue(212))
            Case ConstantTable2.ConstantHashValue(149)
                a_ = ConstantTable2.ConstantKeyValue(980)
                b = ConstantTable2.ConstantKeyValue(989)
                c_ = ConstantTable2.ConstantKeyValue(135)
                D_ = ConstantTable2.ConstantKeyValue(1046)
            Case ConstantTable2.ConstantHashValue(76) To ConstantTable2.ConstantHashValue(525)
                LowA = ConstantTable2.ConstantKeyValue(980)
                LowB = ConstantTable2.ConstantKeyValue(989)
                LowC = ConstantTable2.ConstantKeyValue(135)
                LowD = ConstantTable2.ConstantKeyValue(1046)
                HighA = ConstantTable2.ConstantKeyValue(1047)
                HighB = ConstantTable2.ConstantKeyValue(1048)
                HighC = ConstantTable2.ConstantKeyValue(1049)
                HighD = ConstantTable2.ConstantKeyValue(1050)
                ' From this range on the divisor is ConstantKeyValue(6), and further down it
                ' becomes ConstantKeyValue(275) and then ConstantKeyValue(106). Each divisor
                ' belongs to its own range's anchor spacing, so a new range must use the spacing
                ' of its own two anchors.
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(6) * (N - ConstantTable2.ConstantHashValue(149))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(6) * (N - ConstantTable2.ConstantHashValue(149))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(6) * (N - ConstantTable2.ConstantHashValue(149))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(6) * (N - ConstantTable2.ConstantHashValue(149))
            Case ConstantTable2.ConstantHashValue(85)
                a_ = ConstantTable2.ConstantKeyValue(1047)
                b = ConstantTable2.ConstantKeyValue(1048)
                c_ = ConstantTable2.ConstantKeyValue(1049)
                D_ = ConstantTable2.ConstantKeyValue(1050)
            Case ConstantTable2.ConstantHashValue(57) To ConstantTable2.ConstantHashValue(845)
                LowA = ConstantTable2.ConstantKeyValue(1047)
                LowB = ConstantTable2.ConstantKeyValue(1048)
                LowC = ConstantTable2.ConstantKeyValue(1049)
                LowD = ConstantTable2.ConstantKeyValue(1050)
                HighA = ConstantTable2.ConstantKeyValue(1051)
                HighB = ConstantTable2.ConstantKeyValue(1052)
                HighC = ConstantTable2.ConstantKeyValue(1050)
                HighD = ConstantTable2.ConstantKeyValue(136)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(6) * (N - ConstantTable2.ConstantHashValue(85))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(6) * (N - ConstantTable2.ConstantHashValue(85))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(6) * (N - ConstantTable2.ConstantHashValue(85))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(6) * (N - ConstantTable2.ConstantHashValue(85))
            Case ConstantTable2.ConstantHashValue(158)
                a_ = ConstantTable2.ConstantKeyValue(1051)
                b = ConstantTable2.ConstantKeyValue(1052)
                c_ = ConstantTable2.ConstantKeyValue(1050)
                D_ = ConstantTable2.ConstantKeyValue(136)
            Case ConstantTable2.ConstantHashValue(84) To ConstantTable2.ConstantHashValue(1338)
                LowA = ConstantTable2.ConstantKeyValue(1051)
                LowB = ConstantTable2.ConstantKeyValue(1052)
                LowC = ConstantTable2.ConstantKeyValue(1050)
                LowD = ConstantTable2.ConstantKeyValue(136)
                HighA = ConstantTable2.ConstantKeyValue(23)
                HighB = ConstantTable2.ConstantKeyValue(1053)
                HighC = ConstantTable2.ConstantKeyValue(1054)
                HighD = ConstantTable2.ConstantKeyValue(709)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(275) * (N - ConstantTable2.ConstantHashValue(158))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(275) * (N - ConstantTable2.ConstantHashValue(158))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(275) * (N - ConstantTable2.ConstantHashValue(158))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(275) * (N - ConstantTable2.ConstantHashValue(158))
            Case ConstantTable2.ConstantHashValue(451)
                a_ = ConstantTable2.ConstantKeyValue(23)
                b = ConstantTable2.ConstantKeyValue(1053)
                c_ = ConstantTable2.ConstantKeyValue(1054)
                D_ = ConstantTable2.ConstantKeyValue(709)
            Case ConstantTable2.ConstantHashValue(997) To ConstantTable2.ConstantHashValue(3280)
                LowA = ConstantTable2.ConstantKeyValue(23)
                LowB = ConstantTable2.ConstantKeyValue(1053)
                LowC = ConstantTable2.ConstantKeyValue(1054)
                LowD = ConstantTable2.ConstantKeyValue(709)
                HighA = ConstantTable2.ConstantKeyValue(1033)
                HighB = ConstantTable2.ConstantKeyValue(1055)
                HighC = ConstantTable2.ConstantKeyValue(1056)
                HighD = ConstantTable2.ConstantKeyValue(1057)
                a_ = LowA + (HighA - LowA) / ConstantTable2.ConstantKeyValue(106) * (N - ConstantTable2.ConstantHashValue(451))
                b = LowB + (HighB - LowB) / ConstantTable2.ConstantKeyValue(106) * (N - ConstantTable2.ConstantHashValue(451))
                c_ = LowC + (HighC - LowC) / ConstantTable2.ConstantKeyValue(106) * (N - ConstantTable2.ConstantHashValue(451))
                D_ = LowD + (HighD - LowD) / ConstantTable2.ConstantKeyValue(106) * (N - ConstantTable2.ConstantHashValue(451))
            ' This is the last exact row. N beyond every listed size falls through to the defaults
            ' set before the Select, not to this row.
            Case ConstantTable2.ConstantHashValue(541)
                a_ = ConstantTable2.ConstantKeyValue(1033)
                b = ConstantTable2.ConstantKeyValue(1055)
                c_ = ConstantTable2.ConstantKeyValue(1056)
                D_ = ConstantTable2.ConstantKeyValue(1057)
        End Select
    End Sub

    ''' <summary>
    ''' Prepares the shared state for a sample of size N in two stages. A one-time fill of
    ''' coefficient tables is guarded by CInit, and a size-dependent rebuild of the weight array A
    ''' runs only when N differs from the cached N. Repeated calls with the same N therefore skip
    ''' both stages, which matters because ShapiroWilkTest calls this on every test.
    ''' </summary>
    Public Sub InitializeNormalityState(ByRef N As Integer)
        Dim ED As Double
        Dim T1 As Double
        Dim T2 As Double
        Dim RootSSq As Double
        Dim RootN As Double
        Dim SumAISq As Double
        Dim I As Integer
        Dim T As Double
        Dim TempRes As Double
        Dim IOrig As Integer
        Dim SumAI1 As Double

        ' Every field touched lives in GlobalState.States(ConstantHashValue(0)). ShapiroWilkTest
        ' and AndersonDarlingPValue read the same entry, so the tables built here are the ones
        ' they use.
        With GlobalState.States(ConstantTable2.ConstantHashValue(0))
            ' CInit is set at once, so the tables below are never rebuilt for this state entry.
            ' Edits to the constants take effect only in a fresh state.
            If .CInit = 0 Then
                .CInit = ConstantTable2.ConstantHashValue(1)
                ' Arrays are sized from ConstantHashValue values using the VB upper-bound rule
                ' (upper bound = size − 1). The indices written below must stay within those
                ' bounds.
                .C1 = New Double(ConstantTable2.ConstantHashValue(6) - 1) {}
                .C2 = New Double(ConstantTable2.ConstantHashValue(6) - 1) {}
                .C3 = New Double(ConstantTable2.ConstantHashValue(15) - 1) {}
                .C4 = New Double(ConstantTable2.ConstantHashValue(15) - 1) {}
                .C5 = New Double(ConstantTable2.ConstantHashValue(15) - 1) {}
                .C6 = New Double(ConstantTable2.ConstantHashValue(7) - 1) {}
                .C7 = New Double(ConstantTable2.ConstantHashValue(12) - 1) {}
                .C8 = New Double(ConstantTable2.ConstantHashValue(12) - 1) {}
                .C9 = New Double(ConstantTable2.ConstantHashValue(12) - 1) {}
                .G = New Double(ConstantTable2.ConstantHashValue(12) - 1) {}
                ' C1 and C2 each get six coefficients, placed in the index order
                ' EvaluatePolynomial reads from the constant term upward. They correct the first
                ' weights in the size-dependent block.
                .C1(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
                .C1(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1058)
                .C1(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1059)
                .C1(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(1060)
                .C1(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantKeyValue(1061)
                .C1(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantKeyValue(1062)
                .C2(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(5)
                .C2(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1063)
                .C2(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1064)
                .C2(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(1065)
                .C2(ConstantTable2.ConstantHashValue(15)) = ConstantTable2.ConstantKeyValue(1066)
                .C2(ConstantTable2.ConstantHashValue(8)) = ConstantTable2.ConstantKeyValue(1067)
                ' C3, C4 and C5 get four coefficients each and C6 gets three. ShapiroWilkTest
                ' evaluates them as polynomials in n or log n to get the mean and the log of the
                ' spread of its transformed statistic.
                .C3(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1068)
                .C3(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1069)
                .C3(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1070)
                .C3(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(1071)
                .C4(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1072)
                .C4(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1073)
                .C4(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1074)
                .C4(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(1075)
                .C5(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1076)
                .C5(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1077)
                .C5(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1078)
                .C5(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(1079)
                .C6(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1080)
                .C6(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1081)
                .C6(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1082)
                ' C7 to C9 and G get two coefficients each; G gives the small-sample bound Gamma
                ' in ShapiroWilkTest.
                .C7(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1083)
                .C7(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1084)
                .C8(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1085)
                .C8(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1086)
                .C9(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1087)
                .C9(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1088)
                .G(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1089)
                .G(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1090)
                ' Z90, Z95, Z99 and Small are scalars kept with the tables. ShapiroWilkTest uses
                ' Small as its tolerance for a near-zero range or a descending step, and as the
                ' p-value it reports when the statistic is off the small-sample scale.
                .Z90 = ConstantTable2.ConstantKeyValue(1091)
                .Z95 = ConstantTable2.ConstantKeyValue(1092)
                .Z99 = ConstantTable2.ConstantKeyValue(1093)
                .Small = ConstantTable2.ConstantKeyValue(1094)
                .ACut2 = New Double(ConstantTable2.ConstantHashValue(15) - 1) {}
                ' ACut2 holds the cut points that AndersonDarlingPValue compares its statistic
                ' against to choose a row of ACoef2.
                .ACut2(ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(95)
                .ACut2(ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1095)
                .ACut2(ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(88)
                .ACut2(ConstantTable2.ConstantHashValue(7)) = ConstantTable2.ConstantKeyValue(20)
                ' Rows of ACoef2 are picked by AndersonDarlingPValue's region index. Columns hold
                ' the constant, linear and quadratic terms of the exponent.
                .ACoef2 = New Double(ConstantTable2.ConstantHashValue(15) - 1, ConstantTable2.ConstantHashValue(7) - 1) {}
                .ACoef2(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1096)
                .ACoef2(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1097)
                .ACoef2(ConstantTable2.ConstantHashValue(1), ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1098)
                .ACoef2(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1099)
                .ACoef2(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1100)
                .ACoef2(ConstantTable2.ConstantHashValue(2), ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1101)
                .ACoef2(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1102)
                .ACoef2(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1103)
                .ACoef2(ConstantTable2.ConstantHashValue(12), ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1104)
                .ACoef2(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(1)) = ConstantTable2.ConstantKeyValue(1105)
                .ACoef2(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(2)) = ConstantTable2.ConstantKeyValue(1106)
                .ACoef2(ConstantTable2.ConstantHashValue(7), ConstantTable2.ConstantHashValue(12)) = ConstantTable2.ConstantKeyValue(1107)
            End If

            ' The size-dependent block reruns only when N changes; calling with the same N leaves
            ' A, N2, NDbl and LogN as they were.
            If N <> .N Then
                .N = N
                .NDbl = N
                .LogN = Math.Log(.NDbl)
                ' N2 is the integer part of N / ConstantKeyValue(8). Only A(ConstantHashValue(1))
                ' through A(N2) are filled, and ShapiroWilkTest builds the mirrored weights from
                ' these by symmetry.
                .N2 = CInt(Int(N / ConstantTable2.ConstantKeyValue(8)))
                .A = New Double(.N + ConstantTable2.ConstantHashValue(1) - 1) {}
                ' For this size the weight vector is a single fixed value, and the quantile step
                ' is skipped entirely. ShapiroWilkTest takes its closed-form p-value branch for
                ' the same size.
                If .N = ConstantTable2.ConstantHashValue(12) Then
                    .A(ConstantTable2.ConstantHashValue(1)) = Math.Sqrt(ConstantTable2.ConstantKeyValue(11))
                    Exit Sub
                End If
                ' ED is the denominator of the position T for each index. StandardNormalQuantile maps
                ' each T to a raw weight.
                ED = .N + ConstantTable2.ConstantKeyValue(267)
                SumAISq = ConstantTable2.ConstantKeyValue(5)
                ' Only the first N2 indices get raw weights; their squares are summed so the full
                ' vector can be normalised afterwards.
                For I = ConstantTable2.ConstantHashValue(1) To .N2 Step ConstantTable2.ConstantHashValue(1)
                    T = (I - ConstantTable2.ConstantKeyValue(180)) / ED
                    .A(I) = ApproximationMath.StandardNormalQuantile(T)
                    SumAISq += .A(I) * .A(I)
                Next I
                ' Scaling by ConstantKeyValue(8) accounts for the mirrored weights that are not
                ' stored, so SumAISq covers the whole vector.
                SumAISq *= ConstantTable2.ConstantKeyValue(8)
                RootSSq = Math.Sqrt(SumAISq)
                ' RootN is ConstantKeyValue(0) over the square root of N; the correction
                ' polynomials C1 and C2 are evaluated at it.
                RootN = ConstantTable2.ConstantKeyValue(0) / Math.Sqrt(CDbl(.N))
                ' T1 reads the raw A(ConstantHashValue(1)) before that entry is overwritten below.
                ' Swapping these steps would feed the corrected value back into its own formula.
                T1 = EvaluatePolynomial(.C1, ConstantTable2.ConstantHashValue(8), RootN) - .A(ConstantTable2.ConstantHashValue(1)) / RootSSq
                ' Above this size the first two weights are replaced by polynomial corrections; at
                ' or below it only the first one is. IOrig marks the first index that still holds
                ' a raw quantile and so needs rescaling.
                If .N > ConstantTable2.ConstantHashValue(15) Then
                    IOrig = ConstantTable2.ConstantHashValue(12)
                    T2 = -.A(ConstantTable2.ConstantHashValue(2)) / RootSSq + EvaluatePolynomial(.C2, ConstantTable2.ConstantHashValue(8), RootN)
                    SumAI1 = ConstantTable2.ConstantKeyValue(8) * (.A(ConstantTable2.ConstantHashValue(1)) * .A(ConstantTable2.ConstantHashValue(1)) + .A(ConstantTable2.ConstantHashValue(2)) * .A(ConstantTable2.ConstantHashValue(2)))
                    ' TempRes takes the sum of squares left after removing the replaced entries,
                    ' divides it by what remains of the normalised total after the corrections,
                    ' and takes the square root. Math.Abs keeps the root real if that ratio turns
                    ' negative.
                    TempRes = Math.Sqrt(Math.Abs((SumAISq - SumAI1) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * (T1 * T1 + T2 * T2))))
                    .A(ConstantTable2.ConstantHashValue(1)) = T1
                    .A(ConstantTable2.ConstantHashValue(2)) = T2
                Else
                    IOrig = ConstantTable2.ConstantHashValue(2)
                    TempRes = Math.Sqrt((SumAISq - ConstantTable2.ConstantKeyValue(8) * .A(ConstantTable2.ConstantHashValue(1)) * .A(ConstantTable2.ConstantHashValue(1))) / (ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(8) * T1 * T1))
                    .A(ConstantTable2.ConstantHashValue(1)) = T1
                End If
                ' The remaining weights are negated and divided by TempRes. The corrected entries
                ' before IOrig already have their final sign and scale, so they are left alone.
                For I = IOrig To .N2 Step ConstantTable2.ConstantHashValue(1)
                    .A(I) = -.A(I) / TempRes
                Next I
            End If
        End With
    End Sub

    ''' <summary>
    ''' Evaluates a polynomial whose coefficients C are read from the constant term upward, in the
    ''' index order ConstantHashValue 1, 2, 12, 7, 15, 8. M − ConstantHashValue(2) selects how many
    ''' terms are used. For a difference of 1, coefficients 1, 3, 5 and x = 2 give 1 + 6 + 20 = 27.
    ''' A difference other than 0, 1, 2 or 4 returns zero, TempSum's default.
    ''' </summary>
    Public Function EvaluatePolynomial(ByRef C() As Double, ByRef M As Integer, ByRef x As Double) As Double
        Dim TempSum As Double
        Dim TSum As Double
        Select Case M - ConstantTable2.ConstantHashValue(2)
            Case 0
                TempSum = C(ConstantTable2.ConstantHashValue(1)) + x * C(ConstantTable2.ConstantHashValue(2))
            Case 1
                TempSum = C(ConstantTable2.ConstantHashValue(1)) + x * C(ConstantTable2.ConstantHashValue(2)) + x * x * C(ConstantTable2.ConstantHashValue(12))
            Case 2
                ' Uses nested (Horner) form: one multiplication per term and no powers of x.
                TempSum = C(ConstantTable2.ConstantHashValue(1)) + x * (C(ConstantTable2.ConstantHashValue(2)) + x * (C(ConstantTable2.ConstantHashValue(12)) + x * C(ConstantTable2.ConstantHashValue(7))))
            Case 4
                ' The six-term case is also in Horner form. It starts innermost with the highest
                ' coefficient, ConstantHashValue(8), and folds outward to the constant term.
                TSum = C(ConstantTable2.ConstantHashValue(15)) + x * C(ConstantTable2.ConstantHashValue(8))
                TSum = C(ConstantTable2.ConstantHashValue(7)) + x * TSum
                TSum = C(ConstantTable2.ConstantHashValue(12)) + x * TSum
                TSum = C(ConstantTable2.ConstantHashValue(2)) + x * TSum
                TempSum = C(ConstantTable2.ConstantHashValue(1)) + x * TSum
        End Select
        Return TempSum
    End Function

    ''' <summary>
    ''' Turns the statistic c_ into a probability. The number of cut points in ACut2 that exceed c_
    ''' picks a region I, and each region has its own quadratic exponent in ACoef2. ACut2 and ACoef2
    ''' are filled only in InitializeNormalityState's first-call block, which must have run before
    ''' this is used.
    ''' </summary>
    Public Function AndersonDarlingPValue(ByRef c_ As Double) As Double
        Dim z As Double
        Dim Prob As Double
        Dim I As Integer
        Dim J As Integer

        I = ConstantTable2.ConstantHashValue(15)
        J = ConstantTable2.ConstantHashValue(1)
        Do
            If c_ < GlobalState.States(ConstantTable2.ConstantHashValue(0)).ACut2(J) Then
                I = I - ConstantTable2.ConstantHashValue(1)
            End If
            J = J + ConstantTable2.ConstantHashValue(1)
        Loop While J <= ConstantTable2.ConstantHashValue(7)
        ' A region index beyond ConstantHashValue(7) has no coefficient row, so it returns
        ' ConstantKeyValue(5) directly without evaluating any exponent.
        If I > ConstantTable2.ConstantHashValue(7) Then
            Prob = ConstantTable2.ConstantKeyValue(5)
            Return Prob
        End If
        ' Computes z = a + c·(b + c·d) from the chosen row, nested so each coefficient is
        ' multiplied once.
        z = GlobalState.States(ConstantTable2.ConstantHashValue(0)).ACoef2(I, ConstantTable2.ConstantHashValue(1)) + c_ * (GlobalState.States(ConstantTable2.ConstantHashValue(0)).ACoef2(I, ConstantTable2.ConstantHashValue(2)) + c_ * GlobalState.States(ConstantTable2.ConstantHashValue(0)).ACoef2(I, ConstantTable2.ConstantHashValue(12)))
        ' Exp is used only while z stays at or below ConstantKeyValue(5); above that the
        ' probability is fixed at ConstantKeyValue(0) instead.
        If z <= ConstantTable2.ConstantKeyValue(5) Then
            Prob = Math.Exp(z)
        Else
            Prob = ConstantTable2.ConstantKeyValue(0)
        End If
        ' Low regions return the complement, ConstantKeyValue(0) − Prob, so the two families of
        ' rows describe opposite tails.
        If I < ConstantTable2.ConstantHashValue(12) Then
            Prob = ConstantTable2.ConstantKeyValue(0) - Prob
        End If
        Return Prob
    End Function

    ''' <summary>
    ''' Computes three discrepancy measures between the values A(1..N) and evenly spaced positions.
    ''' C1 is a sum of squared gaps, C2 is the same with the mean shift removed, and C3 is a
    ''' log-weighted sum over mirrored pairs. A is changed in place, with entries below MinValue
    ''' raised to MinValue; SupNorm, ZK2 and ICode are not touched.
    ''' </summary>
    Public Sub ComputeLikelihoodStatistics(ByRef A() As Double, ByRef N As Integer, ByRef SupNorm As Double, ByRef ZK2 As Double, ByRef C1 As Double, ByRef C2 As Double, ByRef C3 As Double, ByRef ICode As Integer)
        Dim JRev As Integer
        Dim SumLog As Double
        Dim I As Integer
        Dim SumA As Double
        Dim Denom As Double
        Dim TempN As Double
        Dim Factor As Double
        Dim Offset As Double
        Dim Centre As Double
        Dim MinValue As Double
        Dim IMax As Integer
        Dim IMax2 As Integer
        Dim Complement As Double
        Dim StartSum As Double

        StartSum = ConstantTable2.ConstantKeyValue(5)
        TempN = N
        Factor = ConstantTable2.ConstantKeyValue(8)
        Denom = Factor * TempN
        SumA = StartSum
        Centre = ConstantTable2.ConstantKeyValue(11)
        MinValue = ConstantTable2.ConstantKeyValue(1108)
        Offset = ConstantTable2.ConstantKeyValue(0)
        IMax = N
        For I = ConstantTable2.ConstantHashValue(1) To IMax Step ConstantTable2.ConstantHashValue(1)
            ' C1 is added to, not reset, so the caller must pass it in at zero.
            ' AndersonDarlingTest does this by passing a fresh local.
            C1 = C1 + (A(I) - (Factor * I - Offset) / Denom) ^ ConstantTable2.ConstantKeyValue(8)
            SumA += A(I)
        Next I
        ' C2 removes from C1 N times the squared gap between the mean of A and Centre, which is
        ' the part of the discrepancy due to a shift of all values.
        C2 = C1 - TempN * ((SumA / TempN - Centre) ^ ConstantTable2.ConstantKeyValue(8))

        SumLog = StartSum
        JRev = N
        IMax2 = N
        For I = ConstantTable2.ConstantHashValue(1) To IMax2 Step ConstantTable2.ConstantHashValue(1)
            ' Clamping keeps Math.Log finite. A zero value, as when StdDev was not positive in
            ' AndersonDarlingTest and Z kept its default zeros, becomes MinValue instead.
            If A(I) < MinValue Then
                A(I) = MinValue
            End If
            Complement = Offset - A(JRev)
            If Complement < MinValue Then
                Complement = MinValue
            End If
            ' Each pair adds (Factor × I − Offset) times the log of A(I) × Complement, so pairs
            ' further along carry larger weights.
            SumLog += (Factor * I - Offset) * Math.Log(A(I) * Complement)
            JRev = JRev - ConstantTable2.ConstantHashValue(1)
        Next I
        ' C3 = −SumLog/N − N; AndersonDarlingTest receives it as ModifyLMRatio.
        C3 = -SumLog / TempN - TempN
    End Sub

    ''' <summary>
    ''' Standardises each value with mean_ and StdDev, maps it through StandardNormalCdf, and takes
    ''' C3 from ComputeLikelihoodStatistics as ModifyLMRatio. That ratio is then size-corrected and
    ''' turned into Pval.
    ''' </summary>
    Public Sub AndersonDarlingTest(ByRef NumOrig As Integer, ByRef OrigData() As Double, ByRef mean_ As Double, ByRef StdDev As Double, ByRef ModifyLMRatio As Double, ByRef Pval As Double, ByRef RCandidate As Integer)
        Dim U1 As Double
        Dim U2 As Double
        Dim U3 As Double
        Dim SupNorm As Double
        Dim I As Integer
        ' Z is indexed from ConstantHashValue(1) to match OrigData, and its entries start at zero.
        Dim Z(NumOrig + ConstantTable2.ConstantHashValue(1) - 1) As Double

        ' When StdDev is not positive nothing is written, and Z stays all zero;
        ' ComputeLikelihoodStatistics then clamps those zeros up to its minimum.
        For I = ConstantTable2.ConstantHashValue(1) To NumOrig Step ConstantTable2.ConstantHashValue(1)
            If StdDev > ConstantTable2.ConstantKeyValue(5) Then
                Z(I) = ApproximationMath.StandardNormalCdf((OrigData(I) - mean_) / StdDev)
            End If
        Next I
        ' The positional arguments bind C1 to U2, C2 to U3 and C3 to ModifyLMRatio; SupNorm, U1
        ' and RCandidate only fill slots. The call also clamps Z in place.
        ComputeLikelihoodStatistics(Z, NumOrig, SupNorm, U1, U2, U3, ModifyLMRatio, RCandidate)
        ' Applies a size correction, multiplying by ConstantKeyValue(0) + ConstantKeyValue(142)/N
        ' + ConstantKeyValue(188)/N². The factor tends to ConstantKeyValue(0) as N grows, so large
        ' samples change least.
        ModifyLMRatio = ModifyLMRatio * (ConstantTable2.ConstantKeyValue(0) + ConstantTable2.ConstantKeyValue(142) / NumOrig + ConstantTable2.ConstantKeyValue(188) / (NumOrig * NumOrig))
        Pval = AndersonDarlingPValue(ModifyLMRatio)
    End Sub

    ''' <summary>
    ''' Correlates the sorted Data(1..N) with the weights A prepared by InitializeNormalityState,
    ''' then turns a log transform of the statistic's complement into a normal score ZValue. Status
    ''' is ConstantHashValue(0) when N is too small, the data span is near zero or Data is not
    ''' ascending.
    ''' </summary>
    Public Sub ShapiroWilkTest(ByRef N As Integer, ByRef Data() As Double, ByRef WStat As Double, ByRef PValue As Double, ByRef ZValue As Double, ByRef Status As Integer)
        Dim OneMinusW As Double
        Dim Gamma As Double
        Dim LogW As Double
        Dim Range As Double
        Dim RootProd As Double
        Dim AI As Double
        Dim SSX As Double
        Dim XVal As Double
        Dim MeanX As Double
        Dim XX As Double
        Dim MeanA As Double
        Dim SSA As Double
        Dim SAX As Double
        Dim XI As Double
        Dim JRev As Integer
        Dim I As Integer
        Dim Mean As Double
        Dim Sigma As Double

        WStat = ConstantTable2.ConstantKeyValue(5)
        ' Below the minimum size, Status is set to ConstantHashValue(0) and WStat keeps
        ' ConstantKeyValue(5); no state is initialised.
        If N < ConstantTable2.ConstantHashValue(12) Then
            Status = ConstantTable2.ConstantHashValue(0)
            Exit Sub
        End If
        ' Must come before any use of A, Small, LogN or NDbl, since it rebuilds them whenever N
        ' differs from the cached size.
        InitializeNormalityState(N)
        If WStat >= ConstantTable2.ConstantKeyValue(5) Then
            WStat = ConstantTable2.ConstantKeyValue(0)
        End If
        If WStat >= ConstantTable2.ConstantKeyValue(5) Then
            ' Range uses the first and last values, so Data must already be ascending;
            ' EvaluateTrialTests passes its sorted copy.
            Range = Data(N) - Data(ConstantTable2.ConstantHashValue(1))
            If Range < GlobalState.States(ConstantTable2.ConstantHashValue(0)).Small Then
                Status = ConstantTable2.ConstantHashValue(0)
                Exit Sub
            End If
            ' Dividing every value by Range leaves the correlation unchanged but keeps the sums of
            ' squares on a comparable scale for any data units.
            XX = Data(ConstantTable2.ConstantHashValue(1)) / Range
            MeanX = XX
            ' MeanA sums the full antisymmetric weight vector built from the stored half. Indices
            ' before the midpoint take −A(I), their mirrors take +A(JRev), and a middle index
            ' contributes nothing.
            MeanA = -GlobalState.States(ConstantTable2.ConstantHashValue(0)).A(ConstantTable2.ConstantHashValue(1))
            JRev = N - ConstantTable2.ConstantHashValue(1)
            For I = ConstantTable2.ConstantHashValue(2) To N Step ConstantTable2.ConstantHashValue(1)
                XVal = Data(I) / Range
                ' A drop larger than Small between neighbours means Data is not ascending, so the
                ' test stops with Status ConstantHashValue(0).
                If XX - XVal > GlobalState.States(ConstantTable2.ConstantHashValue(0)).Small Then
                    Status = ConstantTable2.ConstantHashValue(0)
                    Exit Sub
                End If
                MeanX += XVal
                If I <> JRev Then
                    If I < JRev Then
                        MeanA -= GlobalState.States(ConstantTable2.ConstantHashValue(0)).A(I)
                    Else
                        MeanA += GlobalState.States(ConstantTable2.ConstantHashValue(0)).A(JRev)
                    End If
                End If
                XX = XVal
                JRev = JRev - ConstantTable2.ConstantHashValue(1)
            Next I
            MeanA /= N
            MeanX /= N
            SSA = ConstantTable2.ConstantKeyValue(5)
            SSX = ConstantTable2.ConstantKeyValue(5)
            SAX = ConstantTable2.ConstantKeyValue(5)
            JRev = N
            ' The second pass forms centred sums: SSA for the weights, SSX for the scaled data and
            ' SAX for their cross-product. It uses the same mirror rule as the first pass.
            For I = ConstantTable2.ConstantHashValue(1) To N Step ConstantTable2.ConstantHashValue(1)
                If I <> JRev Then
                    If I < JRev Then
                        AI = -GlobalState.States(ConstantTable2.ConstantHashValue(0)).A(I) - MeanA
                    Else
                        AI = GlobalState.States(ConstantTable2.ConstantHashValue(0)).A(JRev) - MeanA
                    End If
                Else
                    ' The middle element of an odd-sized sample has weight zero, so only −MeanA
                    ' remains after centring.
                    AI = -MeanA
                End If
                XI = Data(I) / Range - MeanX
                SSA += AI * AI
                SSX += XI * XI
                SAX += AI * XI
                JRev = JRev - ConstantTable2.ConstantHashValue(1)
            Next I
            RootProd = Math.Sqrt(SSA * SSX)
            ' (√(SSA·SSX) − SAX)(√(SSA·SSX) + SAX)/(SSA·SSX) equals one minus the squared
            ' correlation. This form avoids subtracting two nearly equal numbers when the fit is
            ' close. If either sum is not positive, OneMinusW stays zero.
            If SSA > ConstantTable2.ConstantKeyValue(5) And SSX > ConstantTable2.ConstantKeyValue(5) Then
                OneMinusW = (RootProd - SAX) * (RootProd + SAX) / (SSA * SSX)
            End If
        Else
            ' On this branch OneMinusW is taken from WStat rather than from the data.
            OneMinusW = ConstantTable2.ConstantKeyValue(0) + WStat
        End If
        ' WStat is reported as ConstantKeyValue(0) minus OneMinusW; the p-value steps below work
        ' on OneMinusW.
        WStat = ConstantTable2.ConstantKeyValue(0) - OneMinusW
        ' For this size PValue comes from a closed form in asin(sqrt(|W|)) and the function
        ' returns. ZValue is not set.
        If N = ConstantTable2.ConstantHashValue(12) Then
            Status = ConstantTable2.ConstantHashValue(0)
            PValue = ConstantTable2.ConstantKeyValue(1109) * (Math.Asin(Math.Sqrt(Math.Abs(WStat))) - ConstantTable2.ConstantKeyValue(1110))
            Exit Sub
        End If
        ' Takes the log of the complement. A non-positive value, as for a perfect fit, gets the
        ' floor ConstantKeyValue(179) instead of minus infinity.
        If OneMinusW > ConstantTable2.ConstantKeyValue(5) Then
            LogW = Math.Log(OneMinusW)
        Else
            LogW = ConstantTable2.ConstantKeyValue(179)
        End If
        ' XX is reused here for log N and no longer holds a data value.
        XX = GlobalState.States(ConstantTable2.ConstantHashValue(0)).LogN
        Mean = ConstantTable2.ConstantKeyValue(5)
        Sigma = ConstantTable2.ConstantKeyValue(0)
        ' Small samples use the Gamma bound and a second log step; larger ones use polynomials in
        ' log N directly.
        If N <= ConstantTable2.ConstantHashValue(3) Then
            Gamma = EvaluatePolynomial(GlobalState.States(ConstantTable2.ConstantHashValue(0)).G, ConstantTable2.ConstantHashValue(2), GlobalState.States(ConstantTable2.ConstantHashValue(0)).NDbl)
            ' If LogW reaches Gamma, the next log would have a non-positive argument. The test
            ' then reports Small as PValue with Status ConstantHashValue(0).
            If LogW >= Gamma Then
                Status = ConstantTable2.ConstantHashValue(0)
                PValue = GlobalState.States(ConstantTable2.ConstantHashValue(0)).Small
                Exit Sub
            End If
            ' −log(Gamma − LogW) maps the bounded statistic onto an unbounded scale before
            ' standardising.
            LogW = -Math.Log(Gamma - LogW)
            Mean = EvaluatePolynomial(GlobalState.States(ConstantTable2.ConstantHashValue(0)).C3, ConstantTable2.ConstantHashValue(7), GlobalState.States(ConstantTable2.ConstantHashValue(0)).NDbl)
            Sigma = Math.Exp(EvaluatePolynomial(GlobalState.States(ConstantTable2.ConstantHashValue(0)).C4, ConstantTable2.ConstantHashValue(7), GlobalState.States(ConstantTable2.ConstantHashValue(0)).NDbl))
        Else
            Mean = EvaluatePolynomial(GlobalState.States(ConstantTable2.ConstantHashValue(0)).C5, ConstantTable2.ConstantHashValue(7), XX)
            Sigma = Math.Exp(EvaluatePolynomial(GlobalState.States(ConstantTable2.ConstantHashValue(0)).C6, ConstantTable2.ConstantHashValue(12), XX))
        End If
        ' Status ConstantHashValue(1) marks a completed test; EvaluateTrialTests counts a
        ' Shapiro-Wilk result only with this status.
        Status = ConstantTable2.ConstantHashValue(1)
        ' The standardised score is (LogW − Mean)/Sigma. A non-positive Sigma gives ZValue
        ' ConstantKeyValue(5) instead of a division.
        If Sigma > ConstantTable2.ConstantKeyValue(5) Then
            ZValue = (LogW - Mean) / Sigma
            Exit Sub
        End If
        ZValue = ConstantTable2.ConstantKeyValue(5)
    End Sub

    ''' <summary>
    ''' Copies overridden values from Sim.X into SimData. Any parameter or component weight with a
    ''' nonzero DType takes Sim.X(DType), and a zero DType keeps its stored value. Sim.X must be
    ''' allocated at least up to the largest DType used.
    ''' </summary>
    Public Sub SyncSimParameters(ByRef Sim As SimulationMath.PASSM1SimType, ByRef SimData As SimulationMath.SimDataType)
        Dim CompNo As Integer
        Dim DType As Integer
        Dim DistNo As Integer
        Dim ParmNo As Integer

        For CompNo = ConstantTable2.ConstantHashValue(1) To SimData.NComps Step ConstantTable2.ConstantHashValue(1)
            For DistNo = ConstantTable2.ConstantHashValue(1) To SimData.Comp(CompNo).NDist Step ConstantTable2.ConstantHashValue(1)
                For ParmNo = ConstantTable2.ConstantHashValue(1) To SimData.Comp(CompNo).Dist(DistNo).NParms Step ConstantTable2.ConstantHashValue(1)
                    DType = SimData.Comp(CompNo).Dist(DistNo).Parms(ParmNo).DType
                    If DType <> ConstantTable2.ConstantHashValue(0) Then
                        SimData.Comp(CompNo).Dist(DistNo).Parms(ParmNo).D = Sim.X(DType)
                    End If
                Next ParmNo
            Next DistNo
            DType = SimData.Comp(CompNo).Weight.DType
            If DType <> ConstantTable2.ConstantHashValue(0) Then
                SimData.Comp(CompNo).Weight.D = Sim.X(DType)
            End If
        Next CompNo
        ' Weights are normalised only after every override is written, so overridden weights take
        ' part in the normalisation.
        DistributionSampling.NormalizeComponentWeights(SimData)
    End Sub

    ''' <summary>
    ''' Loads column Col of Values into Sim, applies parameter overrides to the first simulation
    ''' setup in TSim, and derives the critical values. Status and Code are always reset to
    ''' ConstantHashValue(0).
    ''' </summary>
    Public Sub LoadSimulationParameters(ByRef Status As Integer, ByRef Code As Integer, ByRef Col As Integer, ByRef Sim As SimulationMath.PASSM1SimType, ByRef Values(,) As Double, ByRef TSim As PowerTypes.PassTSimType)
        Status = ConstantTable2.ConstantHashValue(0)
        Code = ConstantTable2.ConstantHashValue(0)
        ' Fixed rows of Values hold the two means, alpha, beta and the sample size; D0 is Mean2 −
        ' Mean1.
        Sim.Mean1 = Values(ConstantTable2.ConstantHashValue(1), Col)
        Sim.Mean2 = Values(ConstantTable2.ConstantHashValue(2), Col)
        Sim.D0 = Sim.Mean2 - Sim.Mean1
        Sim.Alpha = Values(ConstantTable2.ConstantHashValue(7), Col)
        Sim.Beta = Values(ConstantTable2.ConstantHashValue(15), Col)
        Sim.Size1 = Values(ConstantTable2.ConstantHashValue(8), Col)
        ' The sample size is floored at ConstantKeyValue(0), so the arguments built from it in
        ' ComputePowerTerms never start from a smaller size.
        If Sim.Size1 < ConstantTable2.ConstantKeyValue(0) Then
            Sim.Size1 = ConstantTable2.ConstantKeyValue(0)
        End If

        ' Sim.X is reallocated with upper bound LenParms on every call, so slots not enabled below
        ' start at zero.
        Sim.X = New Double(TSim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.LenParms + ConstantTable2.ConstantHashValue(1) - 1) {}
        ' Each enabled parameter slot copies one row of Values, but the rows do not always match
        ' the slot numbers. Slots ConstantHashValue(7), (15) and (8) read rows
        ' ConstantHashValue(6), (24) and (25).
        If TSim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(1)) <> ConstantTable2.ConstantHashValue(0) Then
            Sim.X(ConstantTable2.ConstantHashValue(1)) = Values(ConstantTable2.ConstantHashValue(1), Col)
        End If
        If TSim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(2)) <> ConstantTable2.ConstantHashValue(0) Then
            Sim.X(ConstantTable2.ConstantHashValue(2)) = Values(ConstantTable2.ConstantHashValue(2), Col)
        End If
        If TSim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(12)) <> ConstantTable2.ConstantHashValue(0) Then
            Sim.X(ConstantTable2.ConstantHashValue(12)) = Values(ConstantTable2.ConstantHashValue(12), Col)
        End If
        If TSim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(7)) <> ConstantTable2.ConstantHashValue(0) Then
            Sim.X(ConstantTable2.ConstantHashValue(7)) = Values(ConstantTable2.ConstantHashValue(6), Col)
        End If
        If TSim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(15)) <> ConstantTable2.ConstantHashValue(0) Then
            Sim.X(ConstantTable2.ConstantHashValue(15)) = Values(ConstantTable2.ConstantHashValue(24), Col)
        End If
        If TSim.Sim(ConstantTable2.ConstantHashValue(1)).Parameters.P(ConstantTable2.ConstantHashValue(8)) <> ConstantTable2.ConstantHashValue(0) Then
            Sim.X(ConstantTable2.ConstantHashValue(8)) = Values(ConstantTable2.ConstantHashValue(25), Col)
        End If
        ' Power is ConstantKeyValue(0) − Beta.
        Sim.Power = ConstantTable2.ConstantKeyValue(0) - Sim.Beta

        ' Old1 and Old2 are reset to ConstantKeyValue(9) on every load.
        Sim.Old1 = ConstantTable2.ConstantKeyValue(9)
        Sim.Old2 = ConstantTable2.ConstantKeyValue(9)
        ' The means are written back to the same cells they were read from.
        Values(ConstantTable2.ConstantHashValue(1), Col) = Sim.Mean1
        Values(ConstantTable2.ConstantHashValue(2), Col) = Sim.Mean2
        ' Must follow the Sim.X fill above, because it copies Sim.X into the distribution
        ' parameters and renormalises the weights.
        SyncSimParameters(Sim, TSim.Sim(ConstantTable2.ConstantHashValue(1)))
        ' Alpha1, XaValue, CSLow and CSHi are written through ByRef; CSHi is set only on the
        ' branch that computes both chi-square bounds.
        ComputePowerTerms(Sim.Alpha, Sim.Alpha1, Sim.Size1, Sim.XaValue, Sim.CSLow, Sim.CSHi, TSim)
    End Sub

    ''' <summary>
    ''' Derives the adjusted alpha, the chi-square bounds and the t critical value Xa from Alpha and
    ''' SampleN, according to TSim.AltHypo. TwoN, twice SampleN, is the second argument of every
    ''' chi-square call; the t quantile uses SampleN − ConstantKeyValue(0).
    ''' </summary>
    Public Sub ComputePowerTerms(ByRef Alpha As Double, ByRef AlphaAdj As Double, ByRef SampleN As Double, ByRef Xa As Double, ByRef CSLow As Double, ByRef CSHi As Double, ByRef TSim As PowerTypes.PassTSimType)
        Dim Crit As Double
        Dim Hypo As Integer
        Dim Side As Integer
        Dim DF As Double
        Dim Complement As Double
        Dim TwoN As Double = SampleN + SampleN

        Hypo = TSim.AltHypo
        ' For AltHypo ConstantHashValue(1), AlphaAdj = Alpha and there is a single chi-square
        ' bound at ConstantKeyValue(0) − Alpha.
        If Hypo = ConstantTable2.ConstantHashValue(1) Then
            AlphaAdj = Alpha
            Complement = ConstantTable2.ConstantKeyValue(0) - Alpha
            CSLow = ApproximationMath.ChiSquareInverseCdf(Complement, TwoN)
        ElseIf Hypo <> ConstantTable2.ConstantHashValue(2) Then
            AlphaAdj = Alpha / ConstantTable2.ConstantKeyValue(8)
            CSLow = ApproximationMath.ChiSquareInverseCdf(AlphaAdj, TwoN)
            Complement = ConstantTable2.ConstantKeyValue(0) - AlphaAdj
            CSHi = ApproximationMath.ChiSquareInverseCdf(Complement, TwoN)
        Else
            ' For AltHypo ConstantHashValue(2), AlphaAdj is the complement of Alpha, and CSLow is
            ' taken at Alpha itself.
            AlphaAdj = ConstantTable2.ConstantKeyValue(0) - Alpha
            CSLow = ApproximationMath.ChiSquareInverseCdf(Alpha, TwoN)
        End If

        DF = SampleN - ConstantTable2.ConstantKeyValue(0)
        ' Crit is the t quantile at AlphaAdj, so its sign follows the branch chosen above.
        Crit = ApproximationMath.StudentTQuantile(AlphaAdj, DF)
        Side = TSim.AltHypo
        Select Case Side
            ' AltHypo values from ConstantHashValue(1) to ConstantHashValue(1) +
            ' ConstantHashValue(1) keep the signed quantile; any other value keeps only its
            ' magnitude.
            Case ConstantTable2.ConstantHashValue(1) To ConstantTable2.ConstantHashValue(1) + ConstantTable2.ConstantHashValue(1)
                Xa = Crit
            Case Else
                Xa = Math.Abs(Crit)
        End Select
    End Sub

    ''' <summary>
    ''' Estimates power for every test by repeated sampling. Each of SampleCount trials draws
    ''' SampleSize values and runs EvaluateTrialTests, and per test the code counts the trials where
    ''' the test was computed and where it rejected. The results go to Sim.Hold as power, beta and
    ''' confidence limits.
    ''' </summary>
    Public Sub RunSimulationTrials(ByRef Sim As SimulationMath.PASSM1SimType, ByRef TSim As PowerTypes.PassTSimType, ByRef Panel As PASS_2025.PanelFrm)
        Dim Samples() As Double
        Dim Trial As Integer
        Dim ValidCount() As Integer
        Dim Computed() As Integer
        Dim Rejected() As Integer
        Dim RejectCount() As Object
        Dim TrialCount As Integer
        Dim TestNo As Integer
        Dim SampleSize As Integer = CInt(Sim.Size1)

        ' Stores the size and alpha that EvaluateTrialTests compares p-values against; it must
        ' come before the first trial.
        PrepareTestSettings(SampleSize, Sim.Alpha)
        ' The Hold arrays and the counters are rebuilt on every run, so counts start empty.
        Sim.Hold.PowerTrial = New Double(TSim.NumTests + ConstantTable2.ConstantHashValue(1) - 1) {}
        Sim.Hold.BetaTrial = New Double(TSim.NumTests + ConstantTable2.ConstantHashValue(1) - 1) {}
        Sim.Hold.SimCI = New StatModels.ConLimType(TSim.NumTests + ConstantTable2.ConstantHashValue(1) - 1) {}
        ValidCount = New Integer(TSim.NumTests + ConstantTable2.ConstantHashValue(1) - 1) {}
        RejectCount = New Object(TSim.NumTests + ConstantTable2.ConstantHashValue(1) - 1) {}
        TrialCount = TSim.Sim(ConstantTable2.ConstantHashValue(1)).SampleCount

        For Trial = ConstantTable2.ConstantHashValue(1) To TrialCount Step ConstantTable2.ConstantHashValue(1)
            ' Progress is written to the panel every ConstantHashValue(4) trials, not on every
            ' trial.
            If Trial Mod ConstantTable2.ConstantHashValue(4) = 0 Then
                RichTextFormatter.InsertTaggedText(Panel.RichTextBox_Notes, StringTable.GetText(2775714) & CStr(Trial) & StringTable.GetText(2788677) & CStr(TSim.Sim(ConstantTable2.ConstantHashValue(1)).SampleCount) & StringTable.GetText(2788927) & CStr(SampleSize))
                WindowHelpers.HighlightSelectionRed()
            End If
            ' Samples is refilled each trial. EvaluateTrialTests works on its own sorted copy, so
            ' the draw itself is not reordered.
            DistributionSampling.GenerateSamples(SampleSize, TSim.Sim(ConstantTable2.ConstantHashValue(1)), Samples)
            ' Starting at test ConstantHashValue(0) runs every test. The call reallocates Computed
            ' and Rejected on each trial.
            EvaluateTrialTests(ConstantTable2.ConstantHashValue(0), SampleSize, Samples, Computed, Rejected)
            For TestNo = ConstantTable2.ConstantHashValue(0) To TSim.NumTests Step ConstantTable2.ConstantHashValue(1)
                ' A trial counts toward a test only if the test could be formed, and rejections
                ' are counted only within those trials. Power is therefore rejections over valid
                ' trials, not over all trials.
                If Computed(TestNo) = ConstantTable2.ConstantHashValue(1) Then
                    ValidCount(TestNo) = ValidCount(TestNo) + ConstantTable2.ConstantHashValue(1)
                    If Rejected(TestNo) = ConstantTable2.ConstantHashValue(1) Then
                        RejectCount(TestNo) = RejectCount(TestNo) + ConstantTable2.ConstantHashValue(1)
                    End If
                End If
            Next TestNo
        Next Trial

        For TestNo = ConstantTable2.ConstantHashValue(0) To TSim.NumTests Step ConstantTable2.ConstantHashValue(1)
            ' Test ConstantHashValue(0) is reported even when not marked Active; other inactive
            ' tests get the ConstantKeyValue(9) placeholders.
            If GlobalState.States(ConstantTable2.ConstantHashValue(0)).NTest(TestNo).Active Or TestNo = ConstantTable2.ConstantHashValue(0) Then
                If ValidCount(TestNo) > ConstantTable2.ConstantHashValue(0) Then
                    ' Confidence limits are for the rejection proportion at TSim.SimAlpha. For
                    ' example, 190 rejections out of 950 valid trials give PowerTrial 0.2, and
                    ' BetaTrial is ConstantKeyValue(0) minus that.
                    ModelCalculations.ComputeLimitsForCounts(TSim.SimAlpha, ValidCount(TestNo), RejectCount(TestNo), Sim.Hold.SimCI(TestNo))
                    Sim.Hold.PowerTrial(TestNo) = CDbl(RejectCount(TestNo)) / ValidCount(TestNo)
                    Sim.Hold.BetaTrial(TestNo) = ConstantTable2.ConstantKeyValue(0) - Sim.Hold.PowerTrial(TestNo)
                Else
                    ' With no valid trial, every output is set to ConstantKeyValue(9) instead of
                    ' dividing by zero.
                    Sim.Hold.PowerTrial(TestNo) = ConstantTable2.ConstantKeyValue(9)
                    Sim.Hold.BetaTrial(TestNo) = ConstantTable2.ConstantKeyValue(9)
                    Sim.Hold.SimCI(TestNo).Lower = ConstantTable2.ConstantKeyValue(9)
                    Sim.Hold.SimCI(TestNo).Upper = ConstantTable2.ConstantKeyValue(9)
                    Sim.Hold.SimCI(TestNo).Value = ConstantTable2.ConstantKeyValue(9)
                End If
            Else
                Sim.Hold.PowerTrial(TestNo) = ConstantTable2.ConstantKeyValue(9)
                Sim.Hold.BetaTrial(TestNo) = ConstantTable2.ConstantKeyValue(9)
                Sim.Hold.SimCI(TestNo).Lower = ConstantTable2.ConstantKeyValue(9)
                Sim.Hold.SimCI(TestNo).Upper = ConstantTable2.ConstantKeyValue(9)
                Sim.Hold.SimCI(TestNo).Value = ConstantTable2.ConstantKeyValue(9)
            End If
        Next TestNo
    End Sub

    ''' <summary>
    ''' Computes, around a given Center, Ratio = SumSq / ((N − ConstantKeyValue(0)) × |N·Num/Den²|).
    ''' Num and Den are weighted sums over points whose scaled deviation is below
    ''' ConstantKeyValue(0) in magnitude. Ratio is ConstantKeyValue(9) when N is too small, Scale is
    ''' zero, Den is not positive or that denominator is not positive.
    ''' </summary>
    Public Sub ComputeTrimmedEstimate(ByRef N As Integer, ByRef Data() As Double, ByRef Center As Double, ByRef Ratio As Double)
        Dim V As Double
        Dim Den As Double
        Dim Scale As Double
        Dim Num As Double
        Dim SumSq As Double
        Dim W As Double

        Ratio = ConstantTable2.ConstantKeyValue(9)
        If N >= ConstantTable2.ConstantHashValue(2) Then
            Dim I As Integer
            Dim AbsDev(N + ConstantTable2.ConstantHashValue(1) - 1) As Double
            Dim Dev As Double
            Dim U As Double
            Dim Factor As Double

            For I = ConstantTable2.ConstantHashValue(1) To N Step ConstantTable2.ConstantHashValue(1)
                ' The absolute deviations from Center are sorted so that Scale can be read from
                ' fixed order positions.
                AbsDev(I) = Math.Abs(Data(I) - Center)
            Next I
            GradientSorter.SortValues(N, AbsDev)
            ' Scale adds the order statistics at positions Int(ConstantKeyValue(11)·N +
            ' ConstantKeyValue(142)) and Int(ConstantKeyValue(11)·N + ConstantKeyValue(0)) and
            ' divides the sum by ConstantKeyValue(8). Both positions must fall within 1..N.
            Scale = (AbsDev(CInt(Int(ConstantTable2.ConstantKeyValue(11) * N + ConstantTable2.ConstantKeyValue(142)))) + AbsDev(CInt(Int(ConstantTable2.ConstantKeyValue(11) * N + ConstantTable2.ConstantKeyValue(0))))) / ConstantTable2.ConstantKeyValue(8)
            ' Multiplying by ConstantKeyValue(313) sets the width of the weighting window used
            ' below.
            Scale = ConstantTable2.ConstantKeyValue(313) * Scale
            ' A zero Scale, as when the chosen deviations are zero, exits with Ratio still
            ' ConstantKeyValue(9) rather than dividing by zero below.
            If Scale = ConstantTable2.ConstantKeyValue(5) Then
                Exit Sub
            End If
            Den = ConstantTable2.ConstantKeyValue(5)
            Num = ConstantTable2.ConstantKeyValue(5)
            SumSq = ConstantTable2.ConstantKeyValue(5)
            For I = ConstantTable2.ConstantHashValue(1) To N Step ConstantTable2.ConstantHashValue(1)
                Dev = Data(I) - Center
                U = Dev / Scale
                ' Dev becomes the squared deviation. SumSq takes every point, while Num and Den
                ' take only the points inside the window.
                Dev *= Dev
                SumSq += Dev
                If Math.Abs(U) < ConstantTable2.ConstantKeyValue(0) Then
                    ' U now holds the squared scaled deviation. W is ConstantKeyValue(0) minus it,
                    ' and Num adds Dev·W⁴, so points nearer Center count more.
                    U *= U
                    W = ConstantTable2.ConstantKeyValue(0) - U
                    Num += Dev * W * W * W * W
                    ' Den adds W × V, where V = ConstantKeyValue(0) − ConstantKeyValue(154)·U.
                    ' Points near the window edge can therefore reduce Den or push it negative.
                    V = ConstantTable2.ConstantKeyValue(0) - ConstantTable2.ConstantKeyValue(154) * U
                    Den += W * V
                End If
            Next I
            ' Den must be positive before it is divided by; otherwise Ratio ends at
            ' ConstantKeyValue(9).
            If Den > ConstantTable2.ConstantKeyValue(5) Then
                Factor = N / Den
                Factor = Math.Abs(Factor * (Num / Den))
                Ratio = (N - ConstantTable2.ConstantKeyValue(0)) * Factor
                ' Not (Ratio > ...) also catches NaN, since any comparison with NaN is false.
                If Not (Ratio > ConstantTable2.ConstantKeyValue(5)) Then
                    Ratio = ConstantTable2.ConstantKeyValue(9)
                    Exit Sub
                End If
                ' The result is the plain sum of squares over the robust term.
                Ratio = SumSq / Ratio
                Exit Sub
            End If
            Ratio = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>Sample size and alpha of the normality-test trials, set by PrepareTestSettings.</summary>
    Private TrialSampleSize As Integer
    Private TrialAlpha As Double

    ''' <summary>
    ''' Records the sample size and significance level that EvaluateTrialTests uses for the trials
    ''' that follow.
    ''' </summary>
    Public Sub PrepareTestSettings(ByVal sampleSize As Integer, ByVal alpha As Double)
        ' EvaluateTrialTests reads TrialAlpha on every call, so this must run before the first
        ' trial; RunSimulationTrials does so.
        TrialSampleSize = sampleSize
        TrialAlpha = alpha
    End Sub

    ''' <summary>
    ''' Runs the normality tests firstTest .. NumTests of GlobalState.States(0) on data(1..n) and
    ''' sets, per test, computed = 1 when the test could be formed and rejected = 1 when its p-value
    ''' is below alpha (PrepareTestSettings), both 0 otherwise; the two arrays are allocated here. The
    ''' tests are 0 Shapiro-Wilk (ShapiroWilkTest), 1 Anderson-Darling
    ''' (AndersonDarlingTest with the sample mean and standard deviation), 2 D'Agostino skewness,
    ''' 3 Anscombe-Glynn kurtosis, 4 the D'Agostino-Pearson omnibus of the two and 5 Jarque-Bera.
    ''' Other test numbers are not computed. A test whose NMin/NMax range is set and excludes n is
    ''' not computed either.
    ''' </summary>
    Public Sub EvaluateTrialTests(ByVal firstTest As Integer, ByVal n As Integer, ByRef data() As Double, ByRef computed() As Integer, ByRef rejected() As Integer)
        Dim numTests As Integer = GlobalState.States(ConstantTable2.ConstantHashValue(0)).NumTests
        ' Both arrays are new on every call with upper bound numTests. Entries left alone stay
        ' zero, meaning not computed and not rejected.
        computed = New Integer(numTests) {}
        rejected = New Integer(numTests) {}
        ' With fewer than three values every test is reported as not computed. The formulas below
        ' divide by terms in n − 1 and n − 2.
        If n < 3 Then Exit Sub
        ' Works on a sorted copy, so data keeps its order. Index 0 of sorted is unused because the
        ' tests index from 1.
        Dim sorted(n) As Double
        Dim i As Integer
        For i = 1 To n
            sorted(i) = data(i)
        Next i
        ' Array.Sort(array, index, length) sorts only positions 1..n and leaves index 0 outside
        ' the sort.
        Array.Sort(sorted, 1, n)
        Dim mean As Double = 0.0
        For i = 1 To n
            mean += sorted(i)
        Next i
        mean /= n
        ' The central moments m2, m3 and m4 are divided by n, while sd uses n − 1. For values 1,
        ' 2, 3: mean 2, m2 = 2/3 and sd = 1.
        Dim m2 As Double = 0.0, m3 As Double = 0.0, m4 As Double = 0.0
        For i = 1 To n
            Dim d As Double = sorted(i) - mean
            m2 += d * d : m3 += d * d * d : m4 += d * d * d * d
        Next i
        m2 /= n : m3 /= n : m4 /= n
        Dim sd As Double = Math.Sqrt(m2 * n / (n - 1))
        Dim skew As Double = 0.0, kurt As Double = 0.0
        ' With zero variance, skew and kurt stay 0, and tests 2 to 5 are skipped by their own m2
        ' checks.
        If m2 > 0.0 Then
            skew = m3 / Math.Pow(m2, 1.5)
            ' kurt is the plain moment ratio, about 3 for normal data; Jarque-Bera subtracts 3
            ' itself.
            kurt = m4 / (m2 * m2)
        End If
        ' Both normal scores are computed once here and shared by tests 2, 3 and 4.
        Dim zSkew As Double = SkewnessZ(n, skew)
        Dim zKurt As Double = KurtosisZ(n, kurt)

        Dim test As Integer
        ' A firstTest below 0 is raised to 0.
        For test = Math.Max(0, firstTest) To numTests
            ' −1 marks no result; only a non-negative pValue sets computed.
            Dim pValue As Double = -1.0
            With GlobalState.States(ConstantTable2.ConstantHashValue(0)).NTest(test)
                ' An NMax of zero or less means no size limit. Otherwise n must lie within
                ' NMin..NMax inclusive.
                If .NMax > 0 AndAlso (n < .NMin Or n > .NMax) Then Continue For
            End With
            Select Case test
                Case 0
                    Dim w As Double, z As Double, status As Integer
                    ShapiroWilkTest(n, sorted, w, pValue, z, status)
                    ' ShapiroWilkTest signals a completed test with Status ConstantHashValue(1);
                    ' any other status discards its p-value.
                    If status <> ConstantTable2.ConstantHashValue(1) Then pValue = -1.0
                Case 1
                    ' Skipped when sd is zero, which would leave AndersonDarlingTest without a
                    ' scale.
                    If sd > 0.0 Then
                        Dim ratio As Double, candidate As Integer
                        AndersonDarlingTest(n, sorted, mean, sd, ratio, pValue, candidate)
                    End If
                Case 2
                    ' A two-sided p-value from |zSkew|, formed only for n ≥ 8.
                    If n >= 8 And m2 > 0.0 Then pValue = 2.0 * (1.0 - NumericalMethods.NormalCdf(Math.Abs(zSkew)))
                Case 3
                    ' A two-sided p-value from |zKurt|, formed only for n ≥ 20.
                    If n >= 20 And m2 > 0.0 Then pValue = 2.0 * (1.0 - NumericalMethods.NormalCdf(Math.Abs(zKurt)))
                Case 4
                    ' The omnibus compares zSkew² + zKurt² with a chi-square on two degrees of
                    ' freedom, whose upper tail is exp(−x/2). For zSkew = 1 and zKurt = 2, x = 5
                    ' and p ≈ 0.082.
                    If n >= 20 And m2 > 0.0 Then pValue = Math.Exp(-(zSkew * zSkew + zKurt * zKurt) / 2.0)
                Case 5
                    ' Jarque-Bera is JB = n/6·(skew² + (kurt − 3)²/4), with the same two-degree
                    ' tail exp(−JB/2). For n = 60, skew 0.5 and kurt 4, JB = 10 × 0.5 = 5 and p ≈
                    ' 0.082.
                    If m2 > 0.0 Then pValue = Math.Exp(-(n / 6.0 * (skew * skew + (kurt - 3.0) * (kurt - 3.0) / 4.0)) / 2.0)
            End Select
            If pValue >= 0.0 Then
                computed(test) = 1
                ' The comparison is strict: a p-value equal to alpha is not a rejection.
                If pValue < TrialAlpha Then rejected(test) = 1
            End If
        Next test
    End Sub

    ''' <summary>D'Agostino's normal approximation to the sample skewness.</summary>
    Private Function SkewnessZ(ByVal n As Integer, ByVal skew As Double) As Double
        ' y scales the skewness by √((n+1)(n+3)/(6(n−2))), so n must exceed 2. For n = 20 the
        ' factor is √(483/108) ≈ 2.11.
        Dim y As Double = skew * Math.Sqrt((n + 1.0) * (n + 3.0) / (6.0 * (n - 2.0)))
        ' beta2 is the kurtosis of the skewness statistic at this n; for n = 20 it is about 3.58.
        Dim beta2 As Double = 3.0 * (n * n + 27.0 * n - 70.0) * (n + 1.0) * (n + 3.0) / ((n - 2.0) * (n + 5.0) * (n + 7.0) * (n + 9.0))
        ' w2 = −1 + √(2(beta2 − 1)); for n = 20 this is about 1.27.
        Dim w2 As Double = -1.0 + Math.Sqrt(2.0 * (beta2 - 1.0))
        ' At w2 ≤ 1 the log below would be zero or negative, so the score is returned as 0.
        If w2 <= 1.0 Then Return 0.0
        ' Math.Log(Math.Sqrt(w2)) is half of log w2.
        Dim delta As Double = 1.0 / Math.Sqrt(Math.Log(Math.Sqrt(w2)))
        Dim alpha As Double = Math.Sqrt(2.0 / (w2 - 1.0))
        Dim ratio As Double = y / alpha
        ' log(r + √(r²+1)) is the inverse hyperbolic sine of r, so the sign of the skewness
        ' carries through to the score.
        Return delta * Math.Log(ratio + Math.Sqrt(ratio * ratio + 1.0))
    End Function

    ''' <summary>Anscombe-Glynn normal approximation to the sample kurtosis.</summary>
    Private Function KurtosisZ(ByVal n As Integer, ByVal kurt As Double) As Double
        ' These are the expected value and variance of the moment-ratio kurtosis for sample size
        ' n; for n = 20 the expectation is 3·19/21 ≈ 2.71.
        Dim expected As Double = 3.0 * (n - 1.0) / (n + 1.0)
        Dim variance As Double = 24.0 * n * (n - 2.0) * (n - 3.0) / ((n + 1.0) * (n + 1.0) * (n + 3.0) * (n + 5.0))
        ' For n of 3 or less the variance is not positive, so the score is 0 rather than a
        ' division.
        If variance <= 0.0 Then Return 0.0
        Dim x As Double = (kurt - expected) / Math.Sqrt(variance)
        ' root is the square root of the standardised third moment of the kurtosis statistic; it
        ' sets the shape a of the cube-root transform.
        Dim root As Double = 6.0 * (n * n - 5.0 * n + 2.0) / ((n + 7.0) * (n + 9.0)) * Math.Sqrt(6.0 * (n + 3.0) * (n + 5.0) / (n * (n - 2.0) * (n - 3.0)))
        Dim a As Double = 6.0 + 8.0 / root * (2.0 / root + Math.Sqrt(1.0 + 4.0 / (root * root)))
        Dim denominator As Double = 1.0 + x * Math.Sqrt(2.0 / (a - 4.0))
        ' A zero denominator returns 0 instead of dividing.
        If denominator = 0.0 Then Return 0.0
        Dim cube As Double = (1.0 - 2.0 / a) / denominator
        ' Math.Pow returns NaN for a negative base with a fractional exponent, so the cube root is
        ' taken of the magnitude and the sign is restored.
        Dim term As Double = Math.Sign(cube) * Math.Pow(Math.Abs(cube), 1.0 / 3.0)
        ' Standardises the cube-root term using mean 1 − 2/(9a) and variance 2/(9a).
        Return ((1.0 - 2.0 / (9.0 * a)) - term) / Math.Sqrt(2.0 / (9.0 * a))
    End Function

End Module
