''' <summary>
''' Holds serializable record structures for simulation and power runs, plus numeric routines that
''' work on them: a guarded string-to-number conversion, a beta-error scan over the terms of a
''' random block model, a per-replicate tally of pairwise comparison outcomes, and one-sample
''' statistics with a bootstrap p-value. The routines pass results back through ByRef parameters
''' rather than shared module state. ComputeAverageRatio calls ComputeStatistic once on the data and
''' once per resample. Many thresholds, loop bounds and array indexes come from ConstantTable2
''' lookups, so their effective values depend on that table. As with any .NET structure, assigning
''' one of these records copies its scalar fields, but array fields are references and end up shared
''' between the copies.
''' </summary>
Module SimulationMath
#Region "Structures"
    ''' <summary>
    ''' A flat record of doubles for one simulation setting. Values and Sizes are Nothing in a fresh
    ''' instance and must be ReDim'd before they are indexed.
    ''' </summary>
    <Serializable()>
    Public Structure M3SimType
        Public Values() As Double
        Public AlphaLower As Double
        Public AlphaUpper As Double
        Public FRatio0 As Double
        Public DegFree1 As Double
        Public DegFree2 As Double
        Public DegFree2Lower As Double
        Public DegFree2Upper As Double
        ''' <summary>
        ''' Embeds a BetaHoldType by value, so its trial arrays follow the same sharing rule when
        ''' the enclosing record is copied.
        ''' </summary>
        Public Hold As BetaHoldType
        Public Beta As Double
        Public Power As Double
        Public ELHold As Double
        Public EquivLower As Double
        Public EquivUpper As Double
        Public EquivTestType As Integer
        Public CountT As Double
        Public CountR As Double
        Public CountP As Double
        Public CountB As Double
        Public CountN As Double
        Public NormalType As Integer
        Public Sizes() As Double
        Public MaxN As Double
        Public Spool1 As Double
        Public Spool2 As Double
        Public SD As Double
        Public ST As Double
        Public SR As Double
        Public SP As Double
        Public Se1 As Double
        Public SeL As Double
        Public SeU As Double
        Public UT As Double
        Public UR As Double
        Public UP As Double
        Public EA As Double
        Public XbarT As Double
        Public XbarR As Double
        Public XbarP As Double
        Public SxT As Double
        Public SxR As Double
        Public SxP As Double
        Public SSxT As Double
        Public SSxR As Double
        Public SSxP As Double
        Public VxT As Double
        Public VxR As Double
        Public VxP As Double
        Public TSL As Double
        Public TSU As Double
        Public TS1 As Double
        Public XbL As Double
        Public XbU As Double
        Public Xb1 As Double
        Public XcL As Double
        Public XcU As Double
        Public Xc1 As Double
        Public XdL As Double
        Public XdU As Double
        Public Xd1 As Double
        Public Old1 As Double
        Public Old2 As Double
    End Structure

    ''' <summary>
    ''' Parameter bookkeeping for a simulation. ParamIndexes and Used are separate arrays, and
    ''' nothing in the structure ties their lengths to LenParms or NUsed.
    ''' </summary>
    <Serializable()>
    Public Structure SimParmsType
        Public LenParms As Integer
        Public NUsed As Integer
        Public ParamIndexes() As Integer
        Public Parms As String
        Public Used() As Integer
    End Structure

    ''' <summary>
    ''' Pairs a number with an Integer DType tag. Writing D or Number changes the same stored value.
    ''' </summary>
    <Serializable()>
    Public Structure TextNumberType
        Public DType As Integer
        Public Number As Double
        ' D is the name the simulation code uses for the value: the same field as Number.
        Public Property D As Double
            Get
                Return Number
            End Get
            Set(value As Double)
                Number = value
            End Set
        End Property
    End Structure

    ''' <summary>
    ''' One distribution entry. The structure does not enforce that NParms matches the length of
    ''' Parms, so code that fills Parms has to keep the two in step.
    ''' </summary>
    <Serializable()>
    Public Structure SimDistType
        Public Coef As Double
        Public DistType As Integer
        Public NParms As Integer
        Public opt As Integer
        Public Parms() As TextNumberType
        Public Value As String
    End Structure

    ''' <summary>
    ''' One component, which is a list of distributions plus a Weight that carries its own DType
    ''' tag. NDist and the length of Dist are likewise independent fields.
    ''' </summary>
    <Serializable()>
    Public Structure SimCompType
        Public Value As String
        Public NDist As Integer
        Public Dist() As SimDistType
        Public Weight As TextNumberType
        Public Prob As Double
    End Structure

    ''' <summary>
    ''' The top-level simulation description, nesting a SimParmsType and an array of SimCompType.
    ''' Comp starts as Nothing and must be sized before use.
    ''' </summary>
    <Serializable()>
    Public Structure SimDataType
        Public BootstrapCount As Integer
        Public ForcePositive As Integer
        Public ForceInteger As Integer
        Public ForceLog As Integer
        Public ForceSQR As Integer
        Public ForceExp As Integer
        Public UseMult As Integer
        Public Parameters As SimParmsType
        Public Comp() As SimCompType
        Public Model As String
        Public MdlTitle As String
        Public Model1 As String
        Public Model2 As String
        Public Mean As Double
        Public MeanData As Double
        Public MeanT As Double
        Public MinDiff As Double
        Public SumOfSquares As Double
        Public SigmaSD As Double
        Public SigmaMean As Double
        Public StdDevT As Double
        Public SumSquaresT As Double
        Public SumT As Double
        Public CntT As Double
        Public SDData As Double
        Public Label As String
        Public SampleCount As Integer
        Public SampleIndex As Integer
        Public NCnt As Integer
        Public GroupCount As Integer
        Public NComps As Integer
        Public NStorage As Integer
        Public CorrInc As Double
        Public MaxIters As Integer
        Public NMaster As Integer
    End Structure

    ''' <summary>
    ''' A plain record of coefficients and results. Every field is a value type, so a copy of it is
    ''' fully independent.
    ''' </summary>
    <Serializable()>
    Public Structure CauchyType
        Public Init As Integer
        Public FirstCoef As Double
        Public SecondCoef As Double
        Public ThirdCoef As Double
        Public Weight3 As Double
        Public AcValue As Double
        Public BcValue As Double
        Public Height As Double
        Public Probability As Double
    End Structure

    ''' <summary>
    ''' The three BetaHoldType variants differ in array rank. Here the trial arrays are rank 3 and
    ''' Status is rank 2, in the c variant they are rank 2 and rank 1, and in the plain variant they
    ''' are rank 1 and rank 2.
    ''' </summary>
    <Serializable()>
    Public Structure BetaHoldTypeb
        Public AlphaTrial(,,) As Double
        Public BetaTrial(,,) As Double
        Public PowerTrial(,,) As Double
        Public Status(,) As Integer
        ''' <summary>
        ''' Uses MCSimOutType, which is the same output type as the plain variant. Only the c
        ''' variant uses MCSimOutTypec.
        ''' </summary>
        Public Sim As PowerTypes.MCSimOutType
        Public SimCI() As StatModels.ConLimType
    End Structure

    ''' <summary>
    ''' The two-dimensional trial layout, paired with a one-dimensional Status array.
    ''' </summary>
    <Serializable()>
    Public Structure BetaHoldTypec
        Public AlphaTrial(,) As Double
        Public BetaTrial(,) As Double
        Public PowerTrial(,) As Double
        Public Status() As Integer
        Public Sim As PowerTypes.MCSimOutTypec
        Public SimCI() As StatModels.ConLimType
    End Structure

    ''' <summary>
    ''' The one-dimensional trial layout, which is the one M3SimType, PASSM1SimType and
    ''' PASSSurv2SimType embed.
    ''' </summary>
    <Serializable()>
    Public Structure BetaHoldType
        Public AlphaTrial() As Double
        Public BetaTrial() As Double
        Public PowerTrial() As Double
        Public Status(,) As Integer
        Public Sim As PowerTypes.MCSimOutType
        Public SimCI() As StatModels.ConLimType
    End Structure

    ''' <summary>
    ''' Each of the three Hold1 wrappers holds exactly one Hold of the matching letter variant and
    ''' nothing else.
    ''' </summary>
    <Serializable()>
    Public Structure BetaHold1Typec
        Public Hold As BetaHoldTypec
    End Structure

    <Serializable()>
    Public Structure BetaHold1Type
        Public Hold As BetaHoldType
    End Structure

    <Serializable()>
    Public Structure BetaHold1Typeb
        Public Hold As BetaHoldTypeb
    End Structure

    ''' <summary>
    ''' The b and c variants have identical field lists apart from the type of Hold.
    ''' </summary>
    <Serializable()>
    Public Structure PASSM1SimTypeb
        Public X() As Double
        Public Alpha As Double
        Public Alpha1 As Double
        Public Corr As Double
        Public CSLow As Double
        Public CSHi As Double
        Public FRatio0 As Double
        Public CS0 As Double
        Public Df1 As Double
        Public Df2 As Double
        Public Hold As BetaHoldTypeb
        Public Beta As Double
        Public Power As Double
        Public D0 As Double
        Public EqLower As Double
        Public EqUpper As Double
        Public EqType As Integer
        Public Mean1 As Double
        Public Mean2 As Double
        Public MeanA0 As Double
        Public MeanA1 As Double
        Public MeanB0 As Double
        Public MeanB1 As Double
        Public Means0() As Double
        Public Means1() As Double
        Public Size1 As Double
        Public Size2 As Double
        Public Sizes() As Double
        Public MaxN As Double
        Public NumQs As Integer
        Public Quantiles() As Double
        Public XaValue As Double
        Public XgValue As Double
        Public ZaValue As Double
        Public Old1 As Double
        Public Old2 As Double
    End Structure

    <Serializable()>
    Public Structure PASSM1SimTypec
        Public X() As Double
        Public Alpha As Double
        Public Alpha1 As Double
        Public Corr As Double
        Public CSLow As Double
        Public CSHi As Double
        Public FRatio0 As Double
        Public CS0 As Double
        Public Df1 As Double
        Public Df2 As Double
        Public Hold As BetaHoldTypec
        Public Beta As Double
        Public Power As Double
        Public D0 As Double
        Public EqLower As Double
        Public EqUpper As Double
        Public EqType As Integer
        Public Mean1 As Double
        Public Mean2 As Double
        Public MeanA0 As Double
        Public MeanA1 As Double
        Public MeanB0 As Double
        Public MeanB1 As Double
        Public Means0() As Double
        Public Means1() As Double
        Public Size1 As Double
        Public Size2 As Double
        Public Sizes() As Double
        Public MaxN As Double
        Public NumQs As Integer
        Public Quantiles() As Double
        Public XaValue As Double
        Public XgValue As Double
        Public ZaValue As Double
        Public Old1 As Double
        Public Old2 As Double
    End Structure

    ''' <summary>
    ''' Compared with the b and c variants, this version adds EqLowerHold, Size3 and
    ''' NoninferiorityMargin, and embeds the plain BetaHoldType.
    ''' </summary>
    <Serializable()>
    Public Structure PASSM1SimType
        Public X() As Double
        Public Alpha As Double
        Public Alpha1 As Double
        Public Corr As Double
        Public CSLow As Double
        Public CSHi As Double
        Public FRatio0 As Double
        Public CS0 As Double
        Public Df1 As Double
        Public Df2 As Double
        Public Hold As BetaHoldType
        Public Beta As Double
        Public Power As Double
        Public D0 As Double
        Public EqLowerHold As Double
        Public EqLower As Double
        Public EqUpper As Double
        Public EqType As Integer
        Public Mean1 As Double
        Public Mean2 As Double
        Public MeanA0 As Double
        Public MeanA1 As Double
        Public MeanB0 As Double
        Public MeanB1 As Double
        Public Means0() As Double
        Public Means1() As Double
        Public Size1 As Double
        Public Size2 As Double
        Public Size3 As Double
        Public Sizes() As Double
        Public MaxN As Double
        Public NumQs As Integer
        Public Quantiles() As Double
        Public XaValue As Double
        Public XgValue As Double
        Public ZaValue As Double
        Public Old1 As Double
        Public Old2 As Double
        Public NoninferiorityMargin As Double
    End Structure

    ''' <summary>
    ''' Repeats the PASSM1 field set except EqLowerHold and Size3, keeps NoninferiorityMargin, and
    ''' adds twelve further doubles from NTotal through NCHazRate2.
    ''' </summary>
    <Serializable()>
    Public Structure PASSSurv2SimType
        Public X() As Double
        Public Alpha As Double
        Public Alpha1 As Double
        Public Corr As Double
        Public CSLow As Double
        Public CSHi As Double
        Public FRatio0 As Double
        Public CS0 As Double
        Public Df1 As Double
        Public Df2 As Double
        Public Hold As BetaHoldType
        Public Beta As Double
        Public Power As Double
        Public D0 As Double
        Public EqLower As Double
        Public EqUpper As Double
        Public EqType As Integer
        Public Mean1 As Double
        Public Mean2 As Double
        Public MeanA0 As Double
        Public MeanA1 As Double
        Public MeanB0 As Double
        Public MeanB1 As Double
        Public Means0() As Double
        Public Means1() As Double
        Public Size1 As Double
        Public Size2 As Double
        Public Sizes() As Double
        Public MaxN As Double
        Public NumQs As Integer
        Public Quantiles() As Double
        Public XaValue As Double
        Public XgValue As Double
        Public ZaValue As Double
        Public Old1 As Double
        Public Old2 As Double
        Public NoninferiorityMargin As Double
        Public NTotal As Double
        Public Prop1 As Double
        Public Prop2 As Double
        Public Loss1 As Double
        Public Loss2 As Double
        Public Accrued As Double
        Public AccrualTime As Double
        Public TotalTime As Double
        Public NCRate1 As Double
        Public NCHazRate1 As Double
        Public NCRate2 As Double
        Public NCHazRate2 As Double
    End Structure
#End Region

    ''' <summary>
    ''' Returns the absolute value of the parsed text, or a table constant when the text is not
    ''' numeric or the helper reports an error.
    ''' </summary>
    Public Function StringToDouble(ByVal text As String) As Double
        Dim result As Double
        Dim errorFlag As Integer
        ' IsNumeric screens the text first, so the helper only ever sees strings that Visual Basic
        ' already accepts as numbers.
        If IsNumeric(text) Then
            ' The text is boxed into an Object because the helper takes its value ByRef as Object
            ' and may write back through it.
            Dim value As Object = text
            NumericHelpers.GetNumberOrDefault(value, result, errorFlag)
            text = CStr(value)
            ' An error flag of 1 replaces whatever the helper produced with the table constant.
            If errorFlag = 1 Then
                result = ConstantTable2.ConstantKeyValue(0)
            End If
            ' Taking the absolute value drops the sign, so on this path the result is never
            ' negative.
            result = Math.Abs(result)
        Else
            ' Non-numeric text skips the Abs step and returns the table constant as it is.
            result = ConstantTable2.ConstantKeyValue(0)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Sets found to 1 when no scanned model term has a beta error (NoncentralFCdf at the critical
    ''' F) above BetaIn. Otherwise it sets found to 0 and returns at the first such term.
    ''' </summary>
    Public Sub ScanRandomBlock(ByVal fraction As Double, ByVal block As PowerTypes.PassRndBlkType, ByRef found As Integer)
        Dim lowerTail As Double
        Dim noncentrality As Double
        Dim quantile As Double
        Dim termDf As Double
        ' Scales the block's cell count by the fraction. For example, 40 cells at 0.5 gives 20,
        ' and this same total feeds both the error degrees of freedom and every noncentrality.
        Dim totalCells As Double = block.NumCells * fraction
        ' The error degrees of freedom start from the scaled total less a table constant. The loop
        ' below then subtracts the Dfs of every term whose Model flag is 1.
        Dim errorDf As Double = totalCells - ConstantTable2.ConstantKeyValue(0)
        Dim firstTerm, lastTerm As Integer
        Dim term As Integer
        Dim index As Integer

        ' This subtraction covers all model terms even when SearchTerm limits the test to one
        ' term, so the error degrees of freedom never depend on SearchTerm.
        For term = 1 To ConstantTable2.ConstantHashValue(6)
            If block.Model(term) = 1 Then
                errorDf -= block.Dfs(term)
            End If
        Next

        ' Success is assumed up front. Only a term that fails the check resets found, and a block
        ' with no model terms inside the scanned range leaves it at 1.
        found = 1
        ' The lower-tail probability for the critical F is the table constant minus AlphaIn.
        lowerTail = ConstantTable2.ConstantKeyValue(0) - block.AlphaIn

        ' A SearchTerm of 0 scans every term. Any other value checks that single term, so it must
        ' be a valid index into Model, Dfs and ES.
        If block.SearchTerm = 0 Then
            firstTerm = 1
            lastTerm = ConstantTable2.ConstantHashValue(6)
        Else
            firstTerm = block.SearchTerm
            lastTerm = block.SearchTerm
        End If

        For index = firstTerm To lastTerm
            If block.Model(index) = 1 Then
                termDf = block.Dfs(index)
                ' The noncentrality grows with the square of the effect size. For example, 20
                ' cells with ES = 0.5 gives 20 × 0.25 = 5.
                noncentrality = totalCells * block.ES(index) * block.ES(index)
                ' The critical F is recomputed for each term because the numerator degrees of
                ' freedom differ from term to term.
                quantile = ApproximationMath.FDistributionQuantile(lowerTail, termDf, errorDf)
                ' The noncentral F CDF at the critical value is the beta error for the term. The
                ' scan stops at the first term whose beta error exceeds BetaIn.
                If ApproximationMath.NoncentralFCdf(quantile, termDf, errorDf, noncentrality) > block.BetaIn Then
                    found = 0
                    Return
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs one replicate's pairwise comparisons under method 0 (pooled-MSE statistic), 1 (cluster
    ''' distances) or 2 (separate variances). It then adds counts into details(method). Only these
    ''' three methods allocate the decision matrix that the tally reads. The caller must have sized
    ''' details(method).NCount, PCount, Cnt and Pairs.
    ''' </summary>
    Public Sub TallyPairCounts(ByRef method As Integer, ByRef alpha As Double, ByRef groups As Integer, ByRef values(,) As Double, _
             ByRef sizes() As Double, ByRef critical() As Double, ByRef criticalMatrix(,) As Double, ByRef truth(,) As Integer, _
             ByRef details() As PowerTypes.MCSimDetailType)
        Dim sizeRatio As Double
        Dim varRatio As Double
        Dim decision(,) As Integer
        Dim pooledVar As Double
        Dim stdErr As Double
        Dim distances(,) As Double
        Dim actual, decided As Integer
        Dim mse As Double
        Dim sse As Double
        Dim obs, grp As Integer
        Dim means() As Double
        Dim counts() As Integer
        Dim variances() As Double
        Dim welchDf As Double
        Dim term1, term2 As Double
        Dim critValue As Double
        Dim diff As Double
        Dim testStat As Double
        Dim first, second As Integer

        ' For each pair, decision ends up 1 when the statistic exceeds its critical value, -1 when
        ' the pair is skipped for too few observations, and 0 otherwise, since ReDim fills it with
        ' zeros.
        Select Case method
            Case 0
                ReDim means(groups)
                ReDim counts(groups)
                For grp = 1 To groups
                    ' CShort rounds each group size to the nearest integer, with ties going to the
                    ' even number. It throws an OverflowException for sizes outside the Short
                    ' range. The rounded count bounds the observation loop, while the means below
                    ' divide by the unrounded size.
                    counts(grp) = CShort(sizes(grp))
                    ' The slot at ConstantHashValue(0) accumulates the total observation count
                    ' across groups. The pooled MSE uses this total.
                    counts(ConstantTable2.ConstantHashValue(0)) += counts(grp)
                    For obs = 1 To counts(grp)
                        means(grp) += values(grp, obs)
                    Next
                Next
                For grp = 1 To groups
                    means(grp) /= sizes(grp)
                Next
                sse = ConstantTable2.ConstantKeyValue(5)
                For grp = 1 To groups
                    For obs = 1 To counts(grp)
                        diff = values(grp, obs) - means(grp)
                        sse += diff * diff
                    Next
                Next
                ' The pooled MSE divides the within-group sum of squares by the total count minus
                ' the number of groups.
                mse = sse / (counts(ConstantTable2.ConstantHashValue(0)) - groups)
                ReDim decision(groups, groups)
                ' The pair loops visit each unordered pair once. For groups = 3 they visit (1,2),
                ' (1,3) and (2,3).
                For first = 1 To groups - 1
                    For second = first + 1 To groups
                        ' A pair is only tested when the MSE and both sizes exceed the table
                        ' threshold. Otherwise it is marked -1 and NCount is left unchanged.
                        If mse > ConstantTable2.ConstantKeyValue(5) And sizes(first) > ConstantTable2.ConstantKeyValue(5) And sizes(second) > ConstantTable2.ConstantKeyValue(5) Then
                            details(method).NCount(first, second) += 1
                            ' The statistic is the absolute mean difference over the square root
                            ' of MSE divided by a table constant times the sum of the table-scaled
                            ' reciprocal sizes. A statistic at or below critical(method) counts as
                            ' a non-rejection in PCount.
                            If Math.Abs((means(first) - means(second)) / Math.Sqrt(mse / ConstantTable2.ConstantKeyValue(8) * (ConstantTable2.ConstantKeyValue(0) / sizes(first) + ConstantTable2.ConstantKeyValue(0) / sizes(second)))) <= critical(method) Then
                                details(method).PCount(first, second) += 1
                            Else
                                decision(first, second) = 1
                            End If
                        Else
                            decision(first, second) = -1
                        End If
                        ' Mirroring keeps decision symmetric, so decision(2,1) always equals
                        ' decision(1,2). Only the upper triangle is read later.
                        decision(second, first) = decision(first, second)
                    Next
                Next
            Case 1
                ' The distances are filled by ClusterAnalysis. Here the distance itself serves as
                ' the statistic and is compared directly against critical(method).
                ClusterAnalysis.ComputeClusterDistances(ConstantTable2.ConstantHashValue(0), groups, values, sizes, distances)
                ReDim decision(groups, groups)
                For first = 1 To groups - 1
                    For second = first + 1 To groups
                        If sizes(first) > ConstantTable2.ConstantKeyValue(5) And sizes(second) > ConstantTable2.ConstantKeyValue(5) Then
                            details(method).NCount(first, second) += 1
                            If distances(first, second) <= critical(method) Then
                                details(method).PCount(first, second) += 1
                            Else
                                decision(first, second) = 1
                            End If
                        Else
                            decision(first, second) = -1
                        End If
                        decision(second, first) = decision(first, second)
                    Next
                Next
            Case 2
                ReDim means(groups)
                ReDim counts(groups)
                ReDim variances(groups)
                For grp = 1 To groups
                    counts(grp) = CShort(sizes(grp))
                    counts(ConstantTable2.ConstantHashValue(0)) += counts(grp)
                    For obs = 1 To counts(grp)
                        means(grp) += values(grp, obs)
                    Next
                Next
                For grp = 1 To groups
                    means(grp) /= sizes(grp)
                Next
                For grp = 1 To groups
                    For obs = 1 To counts(grp)
                        diff = values(grp, obs) - means(grp)
                        variances(grp) += diff * diff
                    Next
                    ' Each group variance is divided by its size less a table constant only when
                    ' the size exceeds that constant. Smaller groups keep the raw sum of squares.
                    If sizes(grp) > ConstantTable2.ConstantKeyValue(0) Then
                        variances(grp) /= sizes(grp) - ConstantTable2.ConstantKeyValue(0)
                    End If
                Next
                ReDim decision(groups, groups)
                For first = 1 To groups - 1
                    For second = first + 1 To groups
                        ' Method 2 uses a different eligibility threshold from methods 0 and 1,
                        ' and it is applied to each size separately.
                        If sizes(first) > ConstantTable2.ConstantKeyValue(0) And sizes(second) > ConstantTable2.ConstantKeyValue(0) Then
                            details(method).NCount(first, second) += 1
                            sizeRatio = sizes(first) / sizes(second)
                            ' varRatio compares the per-group variances of the mean (variance over
                            ' size) for the two groups. If the second group's variance is zero it
                            ' becomes infinite or NaN, and then none of the variance bands below
                            ' match.
                            varRatio = variances(first) / sizes(first) / (variances(second) / sizes(second))
                            pooledVar = variances(first) / sizes(first) + variances(second) / sizes(second)
                            stdErr = Math.Sqrt(Math.Abs(pooledVar / ConstantTable2.ConstantKeyValue(8)))
                            testStat = Math.Abs((means(first) - means(second)) / stdErr)
                            ' When either ratio falls inside one of the four table-defined bands,
                            ' the precomputed pair value in criticalMatrix is used. Only pairs
                            ' outside every band get a freshly computed critical value.
                            If ConstantTable2.ConstantKeyValue(87) <= sizeRatio And sizeRatio <= ConstantTable2.ConstantKeyValue(1153) Then
                                critValue = criticalMatrix(first, second)
                            ElseIf ConstantTable2.ConstantKeyValue(87) <= varRatio And varRatio <= ConstantTable2.ConstantKeyValue(1153) Then
                                critValue = criticalMatrix(first, second)
                            ElseIf ConstantTable2.ConstantKeyValue(83) <= sizeRatio And sizeRatio <= ConstantTable2.ConstantKeyValue(82) And ConstantTable2.ConstantKeyValue(11) <= varRatio And varRatio <= ConstantTable2.ConstantKeyValue(8) Then
                                critValue = criticalMatrix(first, second)
                            ElseIf ConstantTable2.ConstantKeyValue(1154) <= sizeRatio And sizeRatio <= ConstantTable2.ConstantKeyValue(33) And ConstantTable2.ConstantKeyValue(142) <= varRatio And varRatio <= ConstantTable2.ConstantKeyValue(1155) Then
                                critValue = criticalMatrix(first, second)
                            Else
                                ' These terms have the form of the Welch–Satterthwaite
                                ' approximation. The squared pooled variance is divided by the sum
                                ' of each group's squared variance-of-mean, scaled by its size
                                ' less a table constant.
                                term1 = variances(first) * variances(first) / (sizes(first) * sizes(first) * (sizes(first) - ConstantTable2.ConstantKeyValue(0)))
                                term2 = variances(second) * variances(second) / (sizes(second) * sizes(second) * (sizes(second) - ConstantTable2.ConstantKeyValue(0)))
                                term2 = term1 + term2
                                term1 = pooledVar * pooledVar
                                If term2 > ConstantTable2.ConstantKeyValue(5) Then
                                    welchDf = term1 / term2
                                Else
                                    ' If the denominator is not above the table threshold, the
                                    ' degrees of freedom fall back to the total of the two sizes
                                    ' less a table constant.
                                    welchDf = sizes(first) + sizes(second) - ConstantTable2.ConstantKeyValue(8)
                                End If
                                ' The studentized range quantile uses all groups, not just two, at
                                ' the table constant minus alpha. This gives a per-pair critical
                                ' value with its own degrees of freedom.
                                critValue = ApproximationMath.StudentizedRangeQuantile(ConstantTable2.ConstantKeyValue(0) - alpha, groups, welchDf)
                            End If
                            If testStat <= critValue Then
                                details(method).PCount(first, second) += 1
                            Else
                                decision(first, second) = 1
                            End If
                        Else
                            decision(first, second) = -1
                        End If
                        decision(second, first) = decision(first, second)
                    Next
                Next
        End Select

        ' The tally is indexed by truth value and decision, so every truth entry must lie within
        ' its bounds.
        Dim tally(ConstantTable2.ConstantHashValue(2) - 1, ConstantTable2.ConstantHashValue(2) - 1) As Integer
        For first = 1 To groups - 1
            For second = first + 1 To groups
                actual = truth(first, second)
                decided = decision(first, second)
                ' Decisions below ConstantHashValue(0) are left out, so skipped pairs do not enter
                ' the confusion counts.
                If decided >= ConstantTable2.ConstantHashValue(0) Then
                    tally(actual, decided) += 1
                End If
            Next
        Next
        ' The four cumulative Cnt cells add this replicate's confusion counts across calls. The
        ' per-call tally itself starts at zero each time.
        details(method).Cnt(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0)) += tally(ConstantTable2.ConstantHashValue(0), ConstantTable2.ConstantHashValue(0))
        details(method).Cnt(1, 1) += tally(1, 1)
        details(method).Cnt(ConstantTable2.ConstantHashValue(0), 1) += tally(ConstantTable2.ConstantHashValue(0), 1)
        details(method).Cnt(1, ConstantTable2.ConstantHashValue(0)) += tally(1, ConstantTable2.ConstantHashValue(0))
        ' Pairs(ConstantHashValue(0)) is bumped when at least one pair with truth 1 was rejected
        ' in this replicate.
        If tally(1, 1) > ConstantTable2.ConstantHashValue(0) Then
            details(method).Pairs(ConstantTable2.ConstantHashValue(0)) += 1
        End If
        ' Pairs(1) is bumped when no pair with truth 1 received decision ConstantHashValue(0).
        If tally(1, ConstantTable2.ConstantHashValue(0)) = 0 Then
            details(method).Pairs(1) += 1
        End If
        ' Pairs(ConstantHashValue(2)) is bumped only when neither tally(ConstantHashValue(0), 1)
        ' nor tally(1, 1) exceeds ConstantHashValue(0).
        If Not (tally(ConstantTable2.ConstantHashValue(0), 1) > ConstantTable2.ConstantHashValue(0) Or tally(1, 1) > ConstantTable2.ConstantHashValue(0)) Then
            details(method).Pairs(ConstantTable2.ConstantHashValue(2)) += 1
        End If
        ' This slot increases on every call, so it can serve as the replicate denominator for the
        ' other Pairs counts.
        details(method).Pairs(ConstantTable2.ConstantHashValue(12)) += 1
    End Sub

    ''' <summary>
    ''' For testType 0 only, standardizes the sample mean against a lower and an upper bound using
    ''' the same standard error. Any other testType leaves both outputs unchanged.
    ''' </summary>
    Public Sub ComputeVarianceStats(ByRef testType As Integer, ByRef count As Integer, ByRef lowerBound As Double, ByRef upperBound As Double, _
   ByRef values() As Double, ByRef lowerStat As Double, ByRef upperStat As Double)
        Dim index As Integer
        Dim stdErr As Double
        Dim mean As Double
        Dim total As Double
        Dim diff As Double
        Dim n As Double
        Select Case testType
            Case 0
                total = ConstantTable2.ConstantKeyValue(5)
                For index = 1 To count
                    total += values(index)
                Next
                n = count
                ' An example: values 2, 4 and 6 give a total of 12 and a mean of 4. With
                ' lowerBound = 1, the lower numerator is 3.
                mean = total / n
                stdErr = ConstantTable2.ConstantKeyValue(5)
                For index = 1 To count
                    diff = values(index) - mean
                    stdErr += diff * diff
                Next
                ' The sum of squares is divided by count less a table constant, then by count
                ' again under the square root. This yields the standard error of the mean and
                ' needs count to differ from that constant.
                stdErr /= n - ConstantTable2.ConstantKeyValue(0)
                stdErr = Math.Sqrt(stdErr / n)
                ' A standard error that is not above the threshold, as with all-equal values, sets
                ' both statistics to a table constant rather than dividing by it.
                If stdErr > ConstantTable2.ConstantKeyValue(5) Then
                    lowerStat = (mean - lowerBound) / stdErr
                    upperStat = (mean - upperBound) / stdErr
                Else
                    lowerStat = ConstantTable2.ConstantKeyValue(5)
                    upperStat = ConstantTable2.ConstantKeyValue(5)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Computes a bootstrap p-value for the statistic from ComputeStatistic with testType
    ''' ConstantHashValue(0), against nullValue. It uses replicates resamples drawn with
    ''' replacement.
    ''' </summary>
    Public Sub ComputeAverageRatio(ByRef count As Integer, ByRef replicates As Integer, ByRef testType As Integer, ByRef nullValue As Double, _
   ByRef values() As Double, ByRef pValue As Double)
        Dim exceed As Integer
        Dim factor As Double
        Dim total As Double
        Dim picks() As Integer
        Dim observed As Double
        Dim resampled As Double
        Dim index As Integer
        Dim rep As Integer
        Dim mean As Double
        ' sample is used from index 1 to count, matching the 1-based layout that values and picks
        ' are assumed to have.
        Dim sample(count) As Double

        total = ConstantTable2.ConstantKeyValue(5)
        For index = 1 To count
            total += values(index)
        Next
        ' The data mean becomes the null value for each resample. This centres the resampled
        ' statistics at the data while the observed one is centred at nullValue.
        mean = total / count

        ' A constant passed to a ByRef parameter goes in as a temporary, so ComputeStatistic
        ' cannot change the caller's test type. factor is overwritten and not read here.
        ComputeStatistic(ConstantTable2.ConstantHashValue(0), count, nullValue, values, observed, factor)
        exceed = ConstantTable2.ConstantHashValue(0)
        For rep = 1 To replicates
            ' Each replicate draws a fresh set of picks. Every pick must be a valid index into
            ' values.
            WindowHelpers.FillRandomIntegers(count, picks)
            For index = 1 To count
                sample(index) = values(picks(index))
            Next
            ComputeStatistic(ConstantTable2.ConstantHashValue(0), count, mean, sample, resampled, factor)
            ' testType 1 counts resamples below the observed statistic, ConstantHashValue(2)
            ' counts those above it, and any other value compares absolute sizes for a two-sided
            ' count.
            Select Case testType
                Case 1
                    If observed > resampled Then
                        exceed += 1
                    End If
                Case ConstantTable2.ConstantHashValue(2)
                    If observed < resampled Then
                        exceed += 1
                    End If
                Case Else
                    If Math.Abs(observed) < Math.Abs(resampled) Then
                        exceed += 1
                    End If
            End Select
        Next
        ' The table constant is added to both the exceedance count and the replicate count. With
        ' no replicates, the result depends only on that constant.
        pValue = (ConstantTable2.ConstantKeyValue(0) + exceed) / (replicates + ConstantTable2.ConstantKeyValue(0))
    End Sub

    ''' <summary>
    ''' Computes one of three statistics selected by testType into statistic. Case 2 also returns
    ''' factor from GammaTest, and any other testType leaves the outputs untouched.
    ''' </summary>
    Public Sub ComputeStatistic(ByRef testType As Integer, ByRef count As Integer, ByRef nullValue As Double, ByRef values() As Double, _
   ByRef statistic As Double, ByRef factor As Double)
        Dim extra As Double
        Dim total As Double
        Dim index As Integer
        Dim spread As Double
        Dim mean As Double
        Dim diff As Double
        Dim n As Double
        Select Case testType
            ' A one-sample t-like ratio: the distance of the mean from nullValue divided by the
            ' standard error. It is computed in the same way as ComputeVarianceStats.
            Case 0
                total = ConstantTable2.ConstantKeyValue(5)
                For index = 1 To count
                    total += values(index)
                Next
                n = count
                mean = total / n
                spread = ConstantTable2.ConstantKeyValue(5)
                For index = 1 To count
                    diff = values(index) - mean
                    spread += diff * diff
                Next
                spread /= n - ConstantTable2.ConstantKeyValue(0)
                spread = Math.Sqrt(spread / n)
                ' A zero-spread sample returns a table constant instead of dividing, which keeps
                ' the bootstrap comparisons finite.
                If spread > ConstantTable2.ConstantKeyValue(5) Then
                    statistic = (mean - nullValue) / spread
                Else
                    statistic = ConstantTable2.ConstantKeyValue(5)
                End If
            Case 1
                total = ConstantTable2.ConstantKeyValue(5)
                For index = 1 To count
                    total += values(index)
                Next
                n = count
                ' A positive nullValue scales the total directly and returns early. Otherwise a
                ' fixed table constant replaces nullValue as the divisor.
                If nullValue > ConstantTable2.ConstantKeyValue(5) Then
                    statistic = ConstantTable2.ConstantKeyValue(8) * total / nullValue
                    Return
                End If
                statistic = ConstantTable2.ConstantKeyValue(8) * total / ConstantTable2.ConstantKeyValue(62)
            Case 2
                ' total and factor are read back after this call as outputs of FitGammaShape,
                ' which receives count and values along with table constants.
                GammaTest.FitGammaShape(count, ConstantTable2.ConstantHashValue(65), ConstantTable2.ConstantKeyValue(45), total, values, factor, extra)
                ' Unlike case 1, nullValue is used as the divisor without a check. With Double
                ' arithmetic, a zero divisor gives infinity or NaN rather than an exception.
                statistic = ConstantTable2.ConstantKeyValue(8) * total / nullValue * factor
        End Select
    End Sub

End Module
