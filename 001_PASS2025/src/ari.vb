' Computes study power for comparing two arms in a survival setting with a competing event, and
' fills per-column plan parameters from a shared grid. ComputeRiskTable reads one column of the
' values grid and converts the arm inputs to hazards through ComputeRatesByInputType. It then gets
' event fractions from ComputeCompetingEstimate and derives expected event counts and zAlpha.
' ComputeRiskPair and ComputeVarianceTerm take a sample size, event probability, hazards and
' zAlpha of the kind ComputeRiskTable fills, and turn them into power through the normal CDF. The
' two boundary modules hold matching power routines for a test statistic under null and
' alternative variances, and row loaders that copy grid cells into scalars.
Imports System.Math

''' <summary>
''' Every routine passes results back through ByRef parameters. When a result cannot be formed, the
''' routines write ConstantKeyValue(9), and later steps test for that value.
''' </summary>
Friend Module CompetingRiskMath

    ''' <summary>
    ''' Loads one column of the grid, converts the arm inputs to hazards, then computes event
    ''' probability and counts. The order matters: hazards must exist before
    ''' ComputeCompetingEstimate runs, and the grid cell being solved for is overwritten only after
    ''' its inputs have been read.
    ''' </summary>
    Public Sub ComputeRiskTable(ByRef status As Integer,
                                ByRef iterations As Integer,
                                ByRef column As Integer,
                                ByRef firstResult As Double,
                                ByRef secondResult As Double,
                                ByRef zAlpha As Double,
                                ByRef controlEventProb As Double,
                                ByRef treatmentEventProb As Double,
                                ByRef controlCompetingProb As Double,
                                ByRef treatmentCompetingProb As Double,
                                ByRef hazardRatio As Double,
                                ByRef accrualTime As Double,
                                ByRef followUpTime As Double,
                                ByRef totalN As Double,
                                ByRef totalEvents As Double,
                                ByRef eventProb As Double,
                                ByRef controlEventFraction As Double,
                                ByRef treatmentEventFraction As Double,
                                ByRef controlProportion As Double,
                                ByRef treatmentProportion As Double,
                                ByRef controlN As Double,
                                ByRef treatmentN As Double,
                                ByRef controlEvents As Double,
                                ByRef treatmentEvents As Double,
                                ByRef controlHazard As Double,
                                ByRef treatmentHazard As Double,
                                ByRef controlCompetingHazard As Double,
                                ByRef treatmentCompetingHazard As Double,
                                ByRef beta As Double,
                                ByRef power As Double,
                                ByRef alpha As Double,
                                ByRef values As Double(,),
                                ByRef settings As PowerTypes.PASSCompetingRisksType)

        status = 0
        iterations = 0
        ' Grid rows are addressed through ConstantTable2.ConstantHashValue, and the column selects
        ' the scenario.
        controlEventProb = values(ConstantTable2.ConstantHashValue(1), column)
        Select Case settings.Input_type
            Case 0, 2
                treatmentEventProb = values(ConstantTable2.ConstantHashValue(2), column)
                hazardRatio = ConstantTable2.ConstantKeyValue(9)
            Case 1, 3
                hazardRatio = values(ConstantTable2.ConstantHashValue(2), column)
                treatmentEventProb = ConstantTable2.ConstantKeyValue(9)
        End Select
        controlCompetingProb = values(ConstantTable2.ConstantHashValue(12), column)
        treatmentCompetingProb = values(ConstantTable2.ConstantHashValue(7), column)
        accrualTime = values(ConstantTable2.ConstantHashValue(15), column)
        followUpTime = values(ConstantTable2.ConstantHashValue(8), column)
        controlProportion = values(ConstantTable2.ConstantHashValue(24), column)
        ' Treatment allocation is the complement of the control allocation with respect to
        ' ConstantKeyValue(0).
        treatmentProportion = ConstantTable2.ConstantKeyValue(0) - values(ConstantTable2.ConstantHashValue(24), column)
        totalN = values(ConstantTable2.ConstantHashValue(6), column)
        ' Fix truncates toward zero, so the remainder goes to the treatment arm. For example,
        ' totalN 101 with proportion 0.5 gives controlN 50 and treatmentN 51.
        controlN = Fix(totalN * controlProportion)
        treatmentN = totalN - controlN

        ' ComputeCompetingEstimate reads the four hazards written here, so this call must come
        ' first.
        ComputeRatesByInputType(controlEventProb, treatmentEventProb, controlCompetingProb, treatmentCompetingProb, hazardRatio,
                                controlHazard, treatmentHazard, controlCompetingHazard, treatmentCompetingHazard, settings)
        ComputeCompetingEstimate(eventProb, controlEventFraction, treatmentEventFraction, controlHazard, treatmentHazard,
                                 controlCompetingHazard, treatmentCompetingHazard, accrualTime, followUpTime, controlProportion)

        ' ComputeCompetingEstimate sets eventProb to ConstantKeyValue(9) when either arm's hazards
        ' are missing. In that case all three event counts take that same value.
        If eventProb = ConstantTable2.ConstantKeyValue(9) Then
            totalEvents = ConstantTable2.ConstantKeyValue(9)
            controlEvents = ConstantTable2.ConstantKeyValue(9)
            treatmentEvents = ConstantTable2.ConstantKeyValue(9)
        Else
            ' Example: totalN 200 with eventProb 0.3 gives 60 expected events.
            totalEvents = totalN * eventProb
            ' The arm counts use the unrounded allocation totalN*controlProportion, not controlN.
            ' Because eventProb is the same allocation-weighted mix of the two fractions,
            ' controlEvents plus treatmentEvents equals totalEvents exactly.
            controlEvents = totalN * controlProportion * controlEventFraction
            treatmentEvents = totalN * (ConstantTable2.ConstantKeyValue(0) - controlProportion) * treatmentEventFraction
        End If

        ' The hazard ratio is always rederived from the hazards, replacing the value read from the
        ' grid. For example, control 0.2 and treatment 0.1 give 0.5.
        If controlHazard <> ConstantTable2.ConstantKeyValue(9) And treatmentHazard <> ConstantTable2.ConstantKeyValue(9) Then
            hazardRatio = treatmentHazard / controlHazard
        Else
            hazardRatio = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Only a SolveFor of row ConstantHashValue(2) or (6) writes a fixed ConstantKeyValue entry
        ' into that cell. Any other target leaves the grid untouched. Values already read from
        ' those rows in this call keep their earlier contents.
        Select Case settings.SolveFor
            Case ConstantTable2.ConstantHashValue(2)
                values(settings.SolveFor, column) = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(6)
                values(settings.SolveFor, column) = ConstantTable2.ConstantKeyValue(10)
        End Select

        alpha = values(ConstantTable2.ConstantHashValue(25), column)
        power = values(ConstantTable2.ConstantHashValue(4), column)
        ' Beta is the complement of the power read from the grid, not of any computed power.
        beta = ConstantTable2.ConstantKeyValue(0) - power
        ' zAlpha depends on settings.AltHypo, so settings must be filled before this call.
        ComputeAltHypoBound(alpha, zAlpha, settings)
        ' Both results are reset on every call, whatever the branches above did.
        firstResult = ConstantTable2.ConstantKeyValue(9)
        secondResult = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Computes power from an event probability and arm hazards. All four hazards must differ from
    ''' ConstantKeyValue(9). Otherwise power and beta both receive that value, and iterations is
    ''' left untouched.
    ''' </summary>
    Public Sub ComputeRiskPair(ByRef totalN As Double,
                               ByRef eventProb As Double,
                               ByRef controlHazard As Double,
                               ByRef treatmentHazard As Double,
                               ByRef controlCompetingHazard As Double,
                               ByRef treatmentCompetingHazard As Double,
                               ByRef controlProportion As Double,
                               ByRef zAlpha As Double,
                               ByRef beta As Double,
                               ByRef power As Double,
                               ByRef iterations As Integer,
                               ByRef settings As PowerTypes.PASSCompetingRisksType)

        ' Expected total events is the sample size times the event probability, e.g. 200 × 0.3 =
        ' 60.
        Dim totalEvents As Double = totalN * eventProb
        ' The ratio is only used in the branch below, when all four hazards have passed the test.
        Dim hazardRatio As Double = treatmentHazard / controlHazard
        ' VB's And evaluates every operand; it does not short-circuit.
        If controlHazard <> ConstantTable2.ConstantKeyValue(9) And controlCompetingHazard <> ConstantTable2.ConstantKeyValue(9) And
           treatmentHazard <> ConstantTable2.ConstantKeyValue(9) And treatmentCompetingHazard <> ConstantTable2.ConstantKeyValue(9) Then
            ComputeVarianceTerm(totalEvents, hazardRatio, controlProportion, zAlpha, beta, power, iterations, settings)
            Return
        End If
        power = ConstantTable2.ConstantKeyValue(9)
        beta = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Turns an event count and a hazard ratio into power with a normal approximation, and sets
    ''' beta as its complement.
    ''' </summary>
    Public Sub ComputeVarianceTerm(ByRef totalEvents As Double,
                                   ByRef hazardRatio As Double,
                                   ByRef controlProportion As Double,
                                   ByRef zAlpha As Double,
                                   ByRef beta As Double,
                                   ByRef power As Double,
                                   ByRef iterations As Integer,
                                   ByRef settings As PowerTypes.PASSCompetingRisksType)

        ' Abs makes the result independent of direction: ratios 0.5 and 2 both give |Log| ≈ 0.693.
        ' The first term grows with the square root of totalEvents, so four times the events
        ' doubles it before zAlpha is subtracted. The allocation enters as controlProportion ×
        ' (ConstantKeyValue(0) − controlProportion).
        Dim statistic As Double = Sqrt(totalEvents * controlProportion * (ConstantTable2.ConstantKeyValue(0) - controlProportion)) * Abs(Log(hazardRatio)) - zAlpha
        power = ApproximationMath.StandardNormalCdf(statistic)
        beta = ConstantTable2.ConstantKeyValue(0) - power
    End Sub

    ''' <summary>
    ''' Computes, for each arm, the share of subjects expected to have the event of interest, given
    ''' accrual over accrualTime and further followUpTime. It then mixes the two shares by
    ''' allocation into eventProb.
    ''' </summary>
    Public Sub ComputeCompetingEstimate(ByRef eventProb As Double,
                                        ByRef controlFraction As Double,
                                        ByRef treatmentFraction As Double,
                                        ByRef controlHazard As Double,
                                        ByRef treatmentHazard As Double,
                                        ByRef controlCompetingHazard As Double,
                                        ByRef treatmentCompetingHazard As Double,
                                        ByRef accrualTime As Double,
                                        ByRef followUpTime As Double,
                                        ByRef controlProportion As Double)

        Dim controlFactor As Double
        Dim treatmentFactor As Double
        Dim controlTotal, treatmentTotal As Double

        ' Both control hazards must differ from ConstantKeyValue(9). Otherwise eventProb gets that
        ' value and the routine returns early, leaving both fractions as they were passed in.
        If controlHazard <> ConstantTable2.ConstantKeyValue(9) And controlCompetingHazard <> ConstantTable2.ConstantKeyValue(9) Then
            controlTotal = controlHazard + controlCompetingHazard
            ' The factor is the difference of survival at the shortest and longest follow-up,
            ' averaged over accrual. Example: total hazard 0.2, follow-up 2 and accrual 3 give
            ' Exp(-0.4) − Exp(-1.0) ≈ 0.6703 − 0.3679 = 0.3024. Dividing by 3 × 0.2 = 0.6 gives ≈
            ' 0.5040 before the subtraction below.
            controlFactor = Exp(-controlTotal * followUpTime) - Exp(-controlTotal * (accrualTime + followUpTime))
            controlFactor /= accrualTime * controlTotal
            controlFactor = ConstantTable2.ConstantKeyValue(0) - controlFactor
            ' Only the cause-of-interest share of all events counts. Hazards 0.15 and 0.05 give
            ' 0.15 / 0.2 = 0.75 of the factor.
            controlFraction = controlHazard / controlTotal * controlFactor
        Else
            eventProb = ConstantTable2.ConstantKeyValue(9)
            Return
        End If

        ' The same steps are applied to the treatment arm, with the same early return when either
        ' hazard is ConstantKeyValue(9).
        If treatmentHazard <> ConstantTable2.ConstantKeyValue(9) And treatmentCompetingHazard <> ConstantTable2.ConstantKeyValue(9) Then
            treatmentTotal = treatmentHazard + treatmentCompetingHazard
            treatmentFactor = Exp(-treatmentTotal * followUpTime) - Exp(-treatmentTotal * (accrualTime + followUpTime))
            treatmentFactor /= accrualTime * treatmentTotal
            treatmentFactor = ConstantTable2.ConstantKeyValue(0) - treatmentFactor
            treatmentFraction = treatmentHazard / treatmentTotal * treatmentFactor
        Else
            eventProb = ConstantTable2.ConstantKeyValue(9)
            Return
        End If

        ' The result is the allocation-weighted mean of the two arm fractions, which
        ' ComputeRiskTable multiplies by totalN.
        eventProb = controlProportion * controlFraction + (ConstantTable2.ConstantKeyValue(0) - controlProportion) * treatmentFraction
    End Sub

    ''' <summary>
    ''' Converts the arm inputs into four hazards according to settings.Input_type. Types 1 and 3
    ''' also write back treatment probabilities derived from the control hazards and the ratio. Any
    ''' other Input_type leaves all hazards unchanged.
    ''' </summary>
    Public Sub ComputeRatesByInputType(ByRef controlEventProb As Double,
                                       ByRef treatmentEventProb As Double,
                                       ByRef controlCompetingProb As Double,
                                       ByRef treatmentCompetingProb As Double,
                                       ByRef hazardRatio As Double,
                                       ByRef controlHazard As Double,
                                       ByRef treatmentHazard As Double,
                                       ByRef controlCompetingHazard As Double,
                                       ByRef treatmentCompetingHazard As Double,
                                       ByRef settings As PowerTypes.PASSCompetingRisksType)

        Select Case settings.Input_type
            ' Type 0 treats each input as an exponential survival value at settings.TimePeriod and
            ' converts each one separately.
            Case 0
                ComputeExponentialRate(controlEventProb, settings.TimePeriod, controlHazard)
                ComputeExponentialRate(controlCompetingProb, settings.TimePeriod, controlCompetingHazard)
                ComputeExponentialRate(treatmentEventProb, settings.TimePeriod, treatmentHazard)
                ComputeExponentialRate(treatmentCompetingProb, settings.TimePeriod, treatmentCompetingHazard)
            ' Type 1 builds the treatment event hazard as the control hazard times the ratio, and
            ' copies the competing hazard from control. It then converts both back, which
            ' overwrites treatmentEventProb and treatmentCompetingProb.
            Case 1
                ComputeExponentialRate(controlEventProb, settings.TimePeriod, controlHazard)
                ComputeExponentialRate(controlCompetingProb, settings.TimePeriod, controlCompetingHazard)
                ' A ratio equal to ConstantKeyValue(5) gives a treatment hazard of
                ' ConstantKeyValue(9). That value later stops ComputeCompetingEstimate and
                ' ComputeRiskPair.
                If hazardRatio <> ConstantTable2.ConstantKeyValue(5) Then
                    treatmentHazard = controlHazard * hazardRatio
                Else
                    treatmentHazard = ConstantTable2.ConstantKeyValue(9)
                End If
                treatmentCompetingHazard = controlCompetingHazard
                ComputeExponentialSurvival(treatmentHazard, settings.TimePeriod, treatmentEventProb)
                ComputeExponentialSurvival(treatmentCompetingHazard, settings.TimePeriod, treatmentCompetingProb)
            ' Type 2 treats the inputs as cumulative incidences. Each call passes the arm's two
            ' incidences, with their roles swapped, to split one total hazard between the two
            ' causes.
            Case 2
                ComputeCumulativeHazard(controlEventProb, controlCompetingProb, settings.TimePeriod, controlHazard)
                ComputeCumulativeHazard(controlCompetingProb, controlEventProb, settings.TimePeriod, controlCompetingHazard)
                ComputeCumulativeHazard(treatmentEventProb, treatmentCompetingProb, settings.TimePeriod, treatmentHazard)
                ComputeCumulativeHazard(treatmentCompetingProb, treatmentEventProb, settings.TimePeriod, treatmentCompetingHazard)
            ' Type 3 is the cumulative-incidence form of type 1. The back-conversion goes through
            ' ComputeSurvivalFraction, so the competing hazard affects the treatment incidences.
            Case 3
                ComputeCumulativeHazard(controlEventProb, controlCompetingProb, settings.TimePeriod, controlHazard)
                ComputeCumulativeHazard(controlCompetingProb, controlEventProb, settings.TimePeriod, controlCompetingHazard)
                If hazardRatio <> ConstantTable2.ConstantKeyValue(5) Then
                    treatmentHazard = controlHazard * hazardRatio
                Else
                    treatmentHazard = ConstantTable2.ConstantKeyValue(9)
                End If
                treatmentCompetingHazard = controlCompetingHazard
                ComputeSurvivalFraction(treatmentHazard, treatmentCompetingHazard, settings.TimePeriod, treatmentEventProb)
                ComputeSurvivalFraction(treatmentCompetingHazard, treatmentHazard, settings.TimePeriod, treatmentCompetingProb)
        End Select
    End Sub

    ''' <summary>
    ''' Sets the critical normal quantile. When AltHypo equals ConstantHashValue(1), all of alpha
    ''' goes into one tail. Otherwise alpha is first divided by ConstantKeyValue(8).
    ''' </summary>
    Public Sub ComputeAltHypoBound(ByRef alpha As Double,
                                   ByRef zAlpha As Double,
                                   ByRef settings As PowerTypes.PASSCompetingRisksType)

        Dim probability As Double
        Dim hypothesis As Integer = settings.AltHypo
        If hypothesis = ConstantTable2.ConstantHashValue(1) Then
            probability = ConstantTable2.ConstantKeyValue(0) - alpha
        Else
            probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
        End If
        zAlpha = ApproximationMath.StandardNormalQuantile(probability)
    End Sub

    ''' <summary>
    ''' Inverts the competing-risk incidence formula. The total hazard implied by the combined
    ''' incidence is split in proportion to each cause. For example, incidences 0.2 and 0.1 give the
    ''' first cause two thirds of −Log(ConstantKeyValue(0) − 0.3) / timePeriod.
    ''' </summary>
    Public Sub ComputeCumulativeHazard(ByVal incidence As Double,
                                       ByVal competingIncidence As Double,
                                       ByVal timePeriod As Double,
                                       ByRef hazard As Double)

        Dim totalHazard As Double
        ' This default stays when timePeriod is not above ConstantKeyValue(5), or when the
        ' incidences sum past ConstantKeyValue(0).
        hazard = ConstantTable2.ConstantKeyValue(9)
        If timePeriod > ConstantTable2.ConstantKeyValue(5) Then
            If incidence + competingIncidence <= ConstantTable2.ConstantKeyValue(0) Then
                Dim logSurvival As Double = -Log(ConstantTable2.ConstantKeyValue(0) - incidence - competingIncidence)
                totalHazard = timePeriod * (incidence + competingIncidence)
                hazard = incidence * (logSurvival / totalHazard)
                Return
            End If
            hazard = ConstantTable2.ConstantKeyValue(9)
        End If
    End Sub

    ''' <summary>
    ''' Forward form of ComputeCumulativeHazard: the cause's share of the rates times the total
    ''' incidence by timePeriod. Example: rates 0.1 and 0.1 at time 2 give 0.5 ×
    ''' (ConstantKeyValue(0) − Exp(-0.4)). The guard uses &gt;=, so a timePeriod equal to
    ''' ConstantKeyValue(5) is still computed here, unlike the reverse routines.
    ''' </summary>
    Public Sub ComputeSurvivalFraction(ByVal rate As Double,
                                       ByVal competingRate As Double,
                                       ByVal timePeriod As Double,
                                       ByRef incidence As Double)

        Dim totalIncidence As Double
        If timePeriod >= ConstantTable2.ConstantKeyValue(5) Then
            Dim fraction As Double = rate / (rate + competingRate)
            totalIncidence = ConstantTable2.ConstantKeyValue(0) - Exp(-timePeriod * (rate + competingRate))
            incidence = fraction * totalIncidence
            Return
        End If
        incidence = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Exponential survival at timePeriod, e.g. rate 0.3466 over 2 gives Exp(-0.6931) ≈ 0.5, the
    ''' reverse of ComputeExponentialRate.
    ''' </summary>
    Public Sub ComputeExponentialSurvival(ByVal rate As Double, ByVal timePeriod As Double, ByRef survival As Double)
        If timePeriod >= ConstantTable2.ConstantKeyValue(5) Then
            survival = Exp(-rate * timePeriod)
            Return
        End If
        survival = ConstantTable2.ConstantKeyValue(9)
    End Sub

    ''' <summary>
    ''' Constant hazard that gives the stated survival at timePeriod, e.g. survival 0.5 over 2 gives
    ''' 0.6931 / 2 ≈ 0.3466. Math.Log returns −Infinity for 0 and NaN for negative input, so such
    ''' survivals pass straight into the rate.
    ''' </summary>
    Public Sub ComputeExponentialRate(ByVal survival As Double, ByVal timePeriod As Double, ByRef rate As Double)
        rate = ConstantTable2.ConstantKeyValue(9)
        If timePeriod > ConstantTable2.ConstantKeyValue(5) Then
            rate = -Log(survival) / timePeriod
        End If
    End Sub

End Module

''' <summary>
''' The power routine here matches ComputeStatisticBoundsAlt line for line.
''' </summary>
Friend Module BoundaryCalculator2

    ''' <summary>
    ''' Computes power for a normal test statistic, chosen by how altVariance compares with
    ''' ConstantKeyValue(5) and with nullVariance. In every branch shown here, secondPower ends
    ''' equal to power; only ComputeForces may set them apart.
    ''' </summary>
    Public Sub ComputeStatisticBounds(ByRef power As Double,
                                      ByRef secondPower As Double,
                                      ByRef alpha As Double,
                                      ByRef nullVariance As Double,
                                      ByRef altVariance As Double,
                                      ByRef difference As Double,
                                      ByRef scale As Double,
                                      ByRef statistic As Double,
                                      ByRef inputs As PassStructures.SurvivalInputSet)

        Dim criticalValue As Double, shiftedValue As Double, lowerDifference As Double
        Dim twoSidedCritical As Double, lowerShift As Double, upperShift As Double
        Dim centered As Double
        Dim probability As Double, lowerCritical As Double
        Dim upperBound As Double, lowerBound As Double, twoSidedBound As Double

        ' Select Case takes the first match. If altVariance equals both ConstantKeyValue(5) and
        ' nullVariance, the first branch wins.
        Select Case altVariance
            Case ConstantTable2.ConstantKeyValue(5)
                ' The effect is standardised by dividing by scale and multiplying by the square
                ' root of the absolute null variance.
                centered = difference / scale * Sqrt(Abs(nullVariance))
                ' TestDirection ConstantHashValue(1) uses the upper tail and (2) the lower tail.
                ' Any other value is two-sided, with alpha divided by ConstantKeyValue(8).
                Select Case inputs.TestDirection
                    Case ConstantTable2.ConstantHashValue(1)
                        probability = ConstantTable2.ConstantKeyValue(0) - alpha
                        criticalValue = ApproximationMath.StandardNormalQuantile(probability)
                        ' Upper-tail power is Phi(centered − z). As centered grows past the
                        ' critical value, power rises above one half.
                        shiftedValue = centered - criticalValue
                        power = ApproximationMath.StandardNormalCdf(shiftedValue)
                        secondPower = power
                    Case ConstantTable2.ConstantHashValue(2)
                        lowerCritical = ApproximationMath.StandardNormalQuantile(alpha)
                        lowerDifference = centered - lowerCritical
                        ' Lower-tail power is the complement of Phi at centered minus the lower
                        ' quantile of alpha.
                        power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(lowerDifference)
                        secondPower = power
                    Case Else
                        probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                        twoSidedCritical = ApproximationMath.StandardNormalQuantile(probability)
                        lowerShift = centered - twoSidedCritical
                        upperShift = centered + twoSidedCritical
                        ' Two-sided power adds the mass beyond both critical values, so each tail
                        ' contributes.
                        power = ApproximationMath.StandardNormalCdf(lowerShift) + (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperShift))
                        secondPower = power
                End Select
            ' With equal variances the power becomes a step: ConstantKeyValue(0) when the given
            ' statistic lies beyond the critical value, ConstantKeyValue(5) otherwise.
            Case nullVariance
                Select Case inputs.TestDirection
                    Case ConstantTable2.ConstantHashValue(1)
                        probability = ConstantTable2.ConstantKeyValue(0) - alpha
                        upperBound = ApproximationMath.StandardNormalQuantile(probability)
                        If statistic > upperBound Then
                            power = ConstantTable2.ConstantKeyValue(0)
                        Else
                            power = ConstantTable2.ConstantKeyValue(5)
                        End If
                        secondPower = power
                    Case ConstantTable2.ConstantHashValue(2)
                        lowerBound = ApproximationMath.StandardNormalQuantile(alpha)
                        If statistic < lowerBound Then
                            power = ConstantTable2.ConstantKeyValue(0)
                        Else
                            power = ConstantTable2.ConstantKeyValue(5)
                        End If
                        secondPower = power
                    Case Else
                        probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                        twoSidedBound = ApproximationMath.StandardNormalQuantile(probability)
                        ' Or evaluates both comparisons; either side crossing the symmetric bound
                        ' counts as rejection.
                        If statistic > twoSidedBound Or statistic < -twoSidedBound Then
                            power = ConstantTable2.ConstantKeyValue(0)
                        Else
                            power = ConstantTable2.ConstantKeyValue(5)
                        End If
                        secondPower = power
                End Select
            Case Else
                ' Both variances are divided by the squared scale before ComputeForces. A scale of
                ' 2 divides them by 4.
                Dim scaledAlt As Double = altVariance / (scale * scale)
                Dim scaledNull As Double = nullVariance / (scale * scale)
                ForceCalculator.ComputeForces(scaledAlt, scaledNull, alpha, statistic, difference, inputs.TestDirection, power, secondPower)
        End Select
    End Sub

    ''' <summary>
    ''' Copies one grid column into scalar outputs and picks the critical value. It also raises the
    ''' grid's maximum-count cell when the count exceeds it.
    ''' </summary>
    Public Sub FillPlanRow(ByRef status As Integer,
                           ByRef column As Integer,
                           ByRef firstValue As Double,
                           ByRef secondValue As Double,
                           ByRef maxCount As Double,
                           ByRef count As Double,
                           ByRef startTime As Double,
                           ByRef endTime As Double,
                           ByRef duration As Double,
                           ByRef sampleSize As Double,
                           ByRef criticalValue As Double,
                           ByRef values As Double(,),
                           ByRef inputs As PassStructures.SurvivalInputSet)

        Dim method As Integer
        Dim adjustedAlpha As Double
        Dim alphaValue, stepCount As Double

        inputs.RowState = ConstantTable2.ConstantHashValue(1)
        status = 0
        firstValue = values(ConstantTable2.ConstantHashValue(1), column)
        secondValue = values(ConstantTable2.ConstantHashValue(2), column)
        ' Ceiling rounds counts up, e.g. 12.2 becomes 13, so both counts are whole numbers before
        ' they are compared.
        maxCount = Ceiling(values(ConstantTable2.ConstantHashValue(12), column))
        count = Ceiling(values(ConstantTable2.ConstantHashValue(7), column))
        ' Raising both the local value and the grid cell keeps later readers of that row
        ' consistent with the count.
        If count > maxCount Then
            maxCount = count
            values(ConstantTable2.ConstantHashValue(12), column) = count
        End If
        startTime = values(ConstantTable2.ConstantHashValue(15), column)
        endTime = values(ConstantTable2.ConstantHashValue(8), column)
        ' Duration is the end value minus the start value read from rows ConstantHashValue(8) and
        ' (15).
        duration = endTime - startTime
        sampleSize = values(ConstantTable2.ConstantHashValue(6), column)
        method = inputs.BoundMethod
        ' BoundMethod 0 reads the critical value straight from the row. ConstantHashValue(1)
        ' instead reads an alpha from the same row, passes it with count minus ConstantKeyValue(0)
        ' to StudentTCdf, and takes the quantile of the result. Any other method leaves
        ' criticalValue as it was passed in.
        If method = 0 Then
            criticalValue = values(ConstantTable2.ConstantHashValue(24), column)
        ElseIf method = ConstantTable2.ConstantHashValue(1) Then
            alphaValue = values(ConstantTable2.ConstantHashValue(24), column)
            stepCount = count - ConstantTable2.ConstantKeyValue(0)
            adjustedAlpha = ApproximationMath.StudentTCdf(alphaValue, stepCount)
            criticalValue = ApproximationMath.StandardNormalQuantile(adjustedAlpha)
        End If
    End Sub

End Module

''' <summary>
''' ComputeStatisticBoundsAlt repeats BoundaryCalculator2's routine, so a change to one must be made
''' to both to keep results equal.
''' </summary>
Friend Module BoundaryCalculatorAlt

    ''' <summary>
    ''' Same branches and results as ComputeStatisticBounds. The statistic only matters when
    ''' altVariance equals nullVariance, or when it is passed on to ComputeForces.
    ''' </summary>
    Public Sub ComputeStatisticBoundsAlt(ByRef power As Double,
                                         ByRef secondPower As Double,
                                         ByRef alpha As Double,
                                         ByRef nullVariance As Double,
                                         ByRef altVariance As Double,
                                         ByRef difference As Double,
                                         ByRef scale As Double,
                                         ByRef statistic As Double,
                                         ByRef inputs As PassStructures.SurvivalInputSet)

        Dim criticalValue As Double, shiftedValue As Double, lowerDifference As Double
        Dim twoSidedCritical As Double, lowerShift As Double, upperShift As Double
        Dim centered As Double
        Dim probability As Double, lowerCritical As Double
        Dim upperBound As Double, lowerBound As Double, twoSidedBound As Double

        ' The branch order matters here just as in BoundaryCalculator2: the ConstantKeyValue(5)
        ' test runs before the equal-variance test.
        Select Case altVariance
            Case ConstantTable2.ConstantKeyValue(5)
                centered = difference / scale * Sqrt(Abs(nullVariance))
                Select Case inputs.TestDirection
                    Case ConstantTable2.ConstantHashValue(1)
                        probability = ConstantTable2.ConstantKeyValue(0) - alpha
                        criticalValue = ApproximationMath.StandardNormalQuantile(probability)
                        shiftedValue = centered - criticalValue
                        power = ApproximationMath.StandardNormalCdf(shiftedValue)
                        secondPower = power
                    Case ConstantTable2.ConstantHashValue(2)
                        lowerCritical = ApproximationMath.StandardNormalQuantile(alpha)
                        lowerDifference = centered - lowerCritical
                        power = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(lowerDifference)
                        secondPower = power
                    Case Else
                        probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                        twoSidedCritical = ApproximationMath.StandardNormalQuantile(probability)
                        lowerShift = centered - twoSidedCritical
                        upperShift = centered + twoSidedCritical
                        power = ApproximationMath.StandardNormalCdf(lowerShift) + (ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(upperShift))
                        secondPower = power
                End Select
            Case nullVariance
                Select Case inputs.TestDirection
                    Case ConstantTable2.ConstantHashValue(1)
                        probability = ConstantTable2.ConstantKeyValue(0) - alpha
                        upperBound = ApproximationMath.StandardNormalQuantile(probability)
                        If statistic > upperBound Then
                            power = ConstantTable2.ConstantKeyValue(0)
                        Else
                            power = ConstantTable2.ConstantKeyValue(5)
                        End If
                        secondPower = power
                    Case ConstantTable2.ConstantHashValue(2)
                        lowerBound = ApproximationMath.StandardNormalQuantile(alpha)
                        If statistic < lowerBound Then
                            power = ConstantTable2.ConstantKeyValue(0)
                        Else
                            power = ConstantTable2.ConstantKeyValue(5)
                        End If
                        secondPower = power
                    Case Else
                        probability = ConstantTable2.ConstantKeyValue(0) - alpha / ConstantTable2.ConstantKeyValue(8)
                        twoSidedBound = ApproximationMath.StandardNormalQuantile(probability)
                        If statistic > twoSidedBound Or statistic < -twoSidedBound Then
                            power = ConstantTable2.ConstantKeyValue(0)
                        Else
                            power = ConstantTable2.ConstantKeyValue(5)
                        End If
                        secondPower = power
                End Select
            Case Else
                Dim scaledAlt As Double = altVariance / (scale * scale)
                Dim scaledNull As Double = nullVariance / (scale * scale)
                ForceCalculator.ComputeForces(scaledAlt, scaledNull, alpha, statistic, difference, inputs.TestDirection, power, secondPower)
        End Select
    End Sub

    ''' <summary>
    ''' Works like FillPlanRow but returns no sample size. Instead it gets four results from
    ''' SectionCalculator2.InterpolateValue, and the critical value comes from row
    ''' ConstantHashValue(4) rather than (24).
    ''' </summary>
    Private Sub FillPlanRowAlt(ByRef status As Integer,
                               ByRef column As Integer,
                               ByRef firstValue As Double,
                               ByRef secondValue As Double,
                               ByRef maxCount As Double,
                               ByRef count As Double,
                               ByRef startTime As Double,
                               ByRef endTime As Double,
                               ByRef duration As Double,
                               ByRef stage As Integer,
                               ByRef firstResult As Double,
                               ByRef secondResult As Double,
                               ByRef thirdResult As Double,
                               ByRef fourthResult As Double,
                               ByRef criticalValue As Double,
                               ByRef values As Double(,),
                               ByRef inputs As PassStructures.SurvivalInputSet)

        Dim method As Integer
        Dim adjustedAlpha As Double
        Dim alphaValue, stepCount As Double

        inputs.RowState = ConstantTable2.ConstantHashValue(1)
        status = 0
        firstValue = values(ConstantTable2.ConstantHashValue(1), column)
        secondValue = values(ConstantTable2.ConstantHashValue(2), column)
        maxCount = Ceiling(values(ConstantTable2.ConstantHashValue(12), column))
        ' Counts are rounded up and reconciled with the maximum in the same way as in FillPlanRow.
        count = Ceiling(values(ConstantTable2.ConstantHashValue(7), column))
        If count > maxCount Then
            maxCount = count
            values(ConstantTable2.ConstantHashValue(12), column) = count
        End If
        startTime = values(ConstantTable2.ConstantHashValue(15), column)
        endTime = values(ConstantTable2.ConstantHashValue(8), column)
        duration = endTime - startTime
        ' InterpolateValue receives rows ConstantHashValue(6), (24) and (25) with the stage. It
        ' runs before the critical value is read from the grid.
        SectionCalculator2.InterpolateValue(column, stage, ConstantTable2.ConstantHashValue(6), ConstantTable2.ConstantHashValue(24),
                                            ConstantTable2.ConstantHashValue(25), firstResult, secondResult, thirdResult, fourthResult, values)
        ' BoundMethod 0 reads row ConstantHashValue(4) directly. ConstantHashValue(1) treats that
        ' cell as input to StudentTCdf with count minus ConstantKeyValue(0), then takes the normal
        ' quantile. Any other method leaves criticalValue as passed in.
        method = inputs.BoundMethod
        If method = 0 Then
            criticalValue = values(ConstantTable2.ConstantHashValue(4), column)
        ElseIf method = ConstantTable2.ConstantHashValue(1) Then
            alphaValue = values(ConstantTable2.ConstantHashValue(4), column)
            ' count has already been rounded up by Ceiling, so this value is whole.
            stepCount = count - ConstantTable2.ConstantKeyValue(0)
            adjustedAlpha = ApproximationMath.StudentTCdf(alphaValue, stepCount)
            criticalValue = ApproximationMath.StandardNormalQuantile(adjustedAlpha)
        End If
    End Sub

    ''' <summary>
    ''' Private to the module. Every member's number is written out from 1 to 10, so adding a member
    ''' does not shift the existing values.
    ''' </summary>
    Private Enum BoundKind As Integer
        Start = 1
        Alpha = 2
        Count = 3
        Power = 4
        Lower = 5
        Upper = 6
        Time = 7
        Ratio = 8
        Tail = 9
        Extra = 10
    End Enum

End Module
