' Computes test statistics on simulated survival records as of a cut-off time taken from
' XTime(TimeIndex), plus two exponential time samplers. Each statistic first truncates every
' subject at that cut-off: subjects not yet started are dropped, those whose follow-up ends
' earlier keep their full time and event flag, and the rest are censored at the cut-off. The
' hazard functions turn the totals into a rate estimate, events over time at risk with variance
' events over time squared, and form a Z value. The weighted log-rank instead builds a table per
' distinct event time and sums weighted observed-minus-expected counts. When no variance can be
' formed, each returns the value stored at ConstantTable2 key 9, and event counts go back to the
' caller through ByRef arguments.
Imports System.Math

Partial Module BoundaryCalculator

  ''' <summary>
  ''' Returns (LambdaHat - LogHRNull) / Sqrt(VarianceHat), boxed as Object, for subjects
  ''' XSurv(1..N), and writes the number of events before the cut-off to NumEvents.
  ''' </summary>
  Function HazardZStatistic(ByRef N As Integer,
                            ByRef XSurv() As PowerTypes.SurvivalHazardType,
                            ByRef TimeIndex As Integer,
                            ByRef XTime() As Double,
                            ByRef NumEvents As Double,
                            ByRef LogHRNull As Double) As Object
    Dim i As Integer, nAtRisk As Integer, nEvents As Integer
    Dim TimeAtRisk As Double, TimeAtRiskSquared As Double
    Dim LambdaHat As Double
    Dim VarianceHat As Double

    ' The cut-off is on the calendar scale of StartTime, while SurvTime is a duration measured
    ' from each subject's own start.
    Dim Time As Double = XTime(TimeIndex)

    For i = 1 To N
      ' The strict comparison excludes a subject starting exactly at the cut-off, unlike the <=
      ' test in ComputeWeightedLogRank.
      If XSurv(i).StartTime < Time Then

        nAtRisk += 1
        ' Example with Time 10: start 2 and SurvTime 3 ends at 5, so it adds 3 and its event flag;
        ' start 8 and SurvTime 5 ends at 13, so it adds 10 - 8 = 2 and no event; start 12 is
        ' skipped.
        Select Case (XSurv(i).StartTime + XSurv(i).SurvTime < Time) 'true wen survival time entirely before given time
          Case True
            nEvents += XSurv(i).Event1Censor0
            TimeAtRisk += XSurv(i).SurvTime
          Case False
            ' Still under follow-up at the cut-off, so it is treated as censored and contributes
            ' only elapsed time.
            TimeAtRisk += Time - XSurv(i).StartTime
            nEvents += 0
        End Select
      End If

    Next i

    ' With no time at risk, VarianceHat stays zero, so the result below falls through to the key-9
    ' value whatever LambdaHat holds.
    If TimeAtRisk > 0.0# Then

      ' Continuing the example with one event: LambdaHat = 1/5 = 0.2, VarianceHat = 1/25 = 0.04,
      ' and the standard error is 0.2.
      LambdaHat = nEvents / TimeAtRisk
      TimeAtRiskSquared = TimeAtRisk * TimeAtRisk
      VarianceHat = nEvents / (TimeAtRiskSquared)
    Else
      LambdaHat = ConstantTable2.ConstantKeyValue(9)
    End If
    NumEvents = nEvents

    ' This also catches the zero-event case, where time at risk is positive but VarianceHat is 0.
    If VarianceHat > 0.0# Then
      HazardZStatistic = (LambdaHat - LogHRNull) / Sqrt(VarianceHat)
    Else
      HazardZStatistic = ConstantTable2.ConstantKeyValue(9)
    End If

  End Function

  ''' <summary>
  ''' Truncates each group exactly as HazardZStatistic does and returns (LambdaHat1 - LambdaHat2 -/+
  ''' HRNull) / Sqrt(VarianceHat1 + VarianceHat2), with the sign of HRNull chosen by GroupToCompute.
  ''' </summary>
  Function CompareTwoGroupHazards(ByRef N1 As Integer,
                                  ByRef N2 As Integer,
                                  ByRef HRNull As Double,
                                  ByRef X1Surv() As PowerTypes.SurvivalHazardType,
                                  ByRef X2Surv() As PowerTypes.SurvivalHazardType,
                                  ByRef TimeIndex As Integer,
                                  ByRef XTime() As Double,
                                  ByRef GroupToCompute As Integer,
                                  ByRef NumEvents1 As Double,
                                  ByRef NumEvents2 As Double) As Object
    Dim i As Integer
    Dim nAtRisk1 As Integer
    Dim nAtRisk2 As Integer
    Dim EventsPerTime1 As Integer
    Dim EventsPerTime2 As Integer
    Dim TimeAtRisk1 As Double
    Dim TimeAtRisk2 As Double
    Dim TimeAtRiskSquared1 As Double
    Dim TimeAtRiskSquared2 As Double
    Dim LambdaHat1 As Double
    Dim LambdaHat2 As Double
    Dim VarianceHat1 As Double
    Dim VarianceHat2 As Double

    Dim Time As Double = XTime(TimeIndex)

    For i = 1 To N1
      If X1Surv(i).StartTime < Time Then

        nAtRisk1 += 1
        Select Case (X1Surv(i).StartTime + X1Surv(i).SurvTime < Time) 'true wen survival time entirely before given time
          Case True
            EventsPerTime1 += X1Surv(i).Event1Censor0
            TimeAtRisk1 += X1Surv(i).SurvTime
          Case False
            TimeAtRisk1 += Time - X1Surv(i).StartTime
            EventsPerTime1 += 0
        End Select

      End If
    Next i

    For i = 1 To N2
      If X2Surv(i).StartTime < Time Then

        nAtRisk2 += 1
        Select Case X2Surv(i).StartTime + X2Surv(i).SurvTime < Time 'true wen survival time entirely before given time
          Case True
            EventsPerTime2 += X2Surv(i).Event1Censor0
            TimeAtRisk2 += X2Surv(i).SurvTime
          Case False
            TimeAtRisk2 += Time - X2Surv(i).StartTime
            EventsPerTime2 += 0
        End Select

      End If
    Next i

    ' A group with no time at risk keeps its variance at zero while its rate takes the key-9
    ' value, and that value enters the difference below whenever the other group's variance is
    ' positive.
    If TimeAtRisk1 > 0.0# Then

      LambdaHat1 = EventsPerTime1 / TimeAtRisk1
      TimeAtRiskSquared1 = TimeAtRisk1 * TimeAtRisk1
      VarianceHat1 = EventsPerTime1 / (TimeAtRiskSquared1)
    Else
      LambdaHat1 = ConstantTable2.ConstantKeyValue(9)
    End If

    If TimeAtRisk2 > 0.0# Then

      LambdaHat2 = EventsPerTime2 / TimeAtRisk2
      TimeAtRiskSquared2 = TimeAtRisk2 * TimeAtRisk2
      VarianceHat2 = EventsPerTime2 / (TimeAtRiskSquared2)
    Else
      LambdaHat2 = ConstantTable2.ConstantKeyValue(9)
    End If
    NumEvents1 = EventsPerTime1
    NumEvents2 = EventsPerTime2
    ' Events in either group are enough to form the denominator. Example: rates 0.2 and 0.1 with
    ' variances 0.04 and 0.01 and HRNull 0 give 0.1 / Sqrt(0.05) ≈ 0.447.
    If VarianceHat1 > 0.0# Or VarianceHat2 > 0.0# Then

      ' GroupToCompute 1 subtracts HRNull; every other value adds it.
      Select Case GroupToCompute
        Case 1

          'Multiply HRNull by -1 when group is 1
          CompareTwoGroupHazards = (LambdaHat1 - LambdaHat2 - HRNull) / Sqrt(VarianceHat1 + VarianceHat2)
        Case Else

          CompareTwoGroupHazards = (LambdaHat1 - LambdaHat2 + HRNull) / Sqrt(VarianceHat1 + VarianceHat2)
      End Select

    Else
      CompareTwoGroupHazards = ConstantTable2.ConstantKeyValue(9)
    End If
  End Function

  ''' <summary>
  ''' Tests one group's estimated rate against LambdaNull shifted by HRNull, as (LambdaHat -
  ''' LambdaNull -/+ HRNull) / Sqrt(VarianceHat); truncation and estimates repeat HazardZStatistic.
  ''' </summary>
  Function OneGroupHazardTest(ByRef N As Integer,
                              ByRef HRNull As Double,
                              ByRef XSurv() As PowerTypes.SurvivalHazardType,
                              ByRef TimeIndex As Integer,
                              ByRef XTime() As Double,
                              ByRef GroupToCompute As Integer,
                              ByRef NumEvents As Double,
                              ByRef LambdaNull As Double) As Object
    Dim i As Integer, nAtRisk As Integer, nEvents As Integer
    Dim TimeAtRisk As Double, TimeAtRiskSquared As Double
    Dim LambdaHat As Double
    Dim VarianceHat As Double

    Dim Time As Double = XTime(TimeIndex)

    For i = 1 To N
      If XSurv(i).StartTime < Time Then

        nAtRisk += 1
        Select Case (XSurv(i).StartTime + XSurv(i).SurvTime < Time) 'true wen survival time entirely before given time
          Case True
            nEvents += XSurv(i).Event1Censor0
            TimeAtRisk += XSurv(i).SurvTime
          Case False
            TimeAtRisk += Time - XSurv(i).StartTime
            nEvents += 0
        End Select
      End If

    Next i

    If TimeAtRisk > 0.0# Then

      LambdaHat = nEvents / TimeAtRisk
      TimeAtRiskSquared = TimeAtRisk * TimeAtRisk
      VarianceHat = nEvents / (TimeAtRiskSquared)
    Else
      LambdaHat = ConstantTable2.ConstantKeyValue(9)
    End If
    NumEvents = nEvents

    If VarianceHat > 0.0# Then
      ' Group 1 subtracts HRNull and any other value adds it; OneGroupHazardTestReversed uses the
      ' opposite signs.
      Select Case GroupToCompute
        Case 1
          OneGroupHazardTest = (LambdaHat - LambdaNull - HRNull) / Sqrt(VarianceHat)
        Case Else
          OneGroupHazardTest = (LambdaHat - LambdaNull + HRNull) / Sqrt(VarianceHat)
      End Select
    Else
      OneGroupHazardTest = ConstantTable2.ConstantKeyValue(9)
    End If

  End Function

  ''' <summary>
  ''' Does the same computation as CompareTwoGroupHazards, but the HRNull sign is swapped:
  ''' GroupToCompute 1 adds HRNull and every other value subtracts it.
  ''' </summary>
  Function CompareGroupHazardsReversed(ByRef N1 As Integer,
                                       ByRef N2 As Integer,
                                       ByRef HRNull As Double,
                                       ByRef X1Surv() As PowerTypes.SurvivalHazardType,
                                       ByRef X2Surv() As PowerTypes.SurvivalHazardType,
                                       ByRef TimeIndex As Integer,
                                       ByRef XTime() As Double,
                                       ByRef GroupToCompute As Integer,
                                       ByRef NumEvents1 As Double,
                                       ByRef NumEvents2 As Double) As Object

    Dim i As Integer
    Dim nAtRisk1 As Integer
    Dim nAtRisk2 As Integer
    Dim EventsPerTime1 As Integer
    Dim EventsPerTime2 As Integer
    Dim TimeAtRisk1 As Double
    Dim TimeAtRisk2 As Double
    Dim TimeAtRiskSquared1 As Double
    Dim TimeAtRiskSquared2 As Double
    Dim LambdaHat1 As Double
    Dim LambdaHat2 As Double
    Dim VarianceHat1 As Double
    Dim VarianceHat2 As Double

    Dim Time As Double = XTime(TimeIndex)

    For i = 1 To N1
      If X1Surv(i).StartTime < Time Then

        nAtRisk1 += 1
        Select Case X1Surv(i).StartTime + X1Surv(i).SurvTime < Time 'true wen survival time entirely before given time
          Case True
            EventsPerTime1 += X1Surv(i).Event1Censor0
            TimeAtRisk1 += X1Surv(i).SurvTime
          Case False
            TimeAtRisk1 += Time - X1Surv(i).StartTime
            EventsPerTime1 += 0
        End Select

      End If
    Next i

    For i = 1 To N2
      If X2Surv(i).StartTime < Time Then

        nAtRisk2 += 1
        Select Case X2Surv(i).StartTime + X2Surv(i).SurvTime < Time 'true wen survival time entirely before given time
          Case True
            EventsPerTime2 += X2Surv(i).Event1Censor0
            TimeAtRisk2 += X2Surv(i).SurvTime
          Case False
            TimeAtRisk2 += Time - X2Surv(i).StartTime
            EventsPerTime2 += 0
        End Select

      End If
    Next i

    If TimeAtRisk1 > 0.0# Then

      LambdaHat1 = EventsPerTime1 / TimeAtRisk1
      TimeAtRiskSquared1 = TimeAtRisk1 * TimeAtRisk1
      VarianceHat1 = EventsPerTime1 / (TimeAtRiskSquared1)
    Else
      LambdaHat1 = ConstantTable2.ConstantKeyValue(9)
    End If

    If TimeAtRisk2 > 0.0# Then

      LambdaHat2 = EventsPerTime2 / TimeAtRisk2
      TimeAtRiskSquared2 = TimeAtRisk2 * TimeAtRisk2
      VarianceHat2 = EventsPerTime2 / (TimeAtRiskSquared2)
    Else
      LambdaHat2 = ConstantTable2.ConstantKeyValue(9)
    End If
    NumEvents1 = EventsPerTime1
    NumEvents2 = EventsPerTime2
    If VarianceHat1 > 0.0# Or VarianceHat2 > 0.0# Then

      Select Case GroupToCompute
        Case 1

          CompareGroupHazardsReversed = (LambdaHat1 - LambdaHat2 + HRNull) / Sqrt(VarianceHat1 + VarianceHat2)
        Case Else

          CompareGroupHazardsReversed = (LambdaHat1 - LambdaHat2 - HRNull) / Sqrt(VarianceHat1 + VarianceHat2)
      End Select

    Else
      CompareGroupHazardsReversed = ConstantTable2.ConstantKeyValue(9)
    End If
  End Function

  ''' <summary>
  ''' Does the same computation as OneGroupHazardTest, but GroupToCompute 1 adds HRNull and every
  ''' other value subtracts it.
  ''' </summary>
  Function OneGroupHazardTestReversed(ByRef N As Integer,
                                      ByRef HRNull As Double,
                                      ByRef XSurv() As PowerTypes.SurvivalHazardType,
                                      ByRef TimeIndex As Integer,
                                      ByRef XTime() As Double,
                                      ByRef GroupToCompute As Integer,
                                      ByRef NumEvents As Double,
                                      ByRef LambdaNull As Double) As Object
    Dim i As Integer, nAtRisk As Integer, nEvents As Integer
    Dim TimeAtRisk As Double, TimeAtRiskSquared As Double
    Dim LambdaHat As Double
    Dim VarianceHat As Double

    Dim Time As Double = XTime(TimeIndex)

    For i = 1 To N
      If XSurv(i).StartTime < Time Then

        nAtRisk += 1
        Select Case (XSurv(i).StartTime + XSurv(i).SurvTime < Time) 'true wen survival time entirely before given time
          Case True
            nEvents += XSurv(i).Event1Censor0
            TimeAtRisk += XSurv(i).SurvTime
          Case False
            TimeAtRisk += Time - XSurv(i).StartTime
            nEvents += 0
        End Select
      End If

    Next i

    If TimeAtRisk > 0.0# Then

      LambdaHat = nEvents / TimeAtRisk
      TimeAtRiskSquared = TimeAtRisk * TimeAtRisk
      VarianceHat = nEvents / (TimeAtRiskSquared)
    Else
      LambdaHat = ConstantTable2.ConstantKeyValue(9)
    End If
    NumEvents = nEvents

    If VarianceHat > 0.0# Then
      Select Case GroupToCompute
        Case 1
          OneGroupHazardTestReversed = (LambdaHat - LambdaNull + HRNull) / Sqrt(VarianceHat)
        Case Else
          OneGroupHazardTestReversed = (LambdaHat - LambdaNull - HRNull) / Sqrt(VarianceHat)
      End Select
    Else
      OneGroupHazardTestReversed = ConstantTable2.ConstantKeyValue(9)
    End If

  End Function

  ''' <summary>
  ''' Draws a time from an exponential with rate Lambda restricted to 0..MaxTime by inverting its
  ''' truncated CDF. Example: Lambda 0.5, MaxTime 2, uniform 0.5 gives Temp = 1 - 0.5 * 0.632 =
  ''' 0.684 and a time of about 0.76.
  ''' </summary>
  Function SampleExponentialCensoredTime(ByRef Lambda As Double,
                                         ByRef MaxTime As Double) As Double
    Dim Result As Double
    Dim RandomUniform As Double = DistributionSampling.NextUniform()
    Dim Temp As Double

    ' A zero rate would divide by zero below, so that case draws uniformly on the interval
    ' instead.
    If Lambda <> 0.0# Then
      ' Temp runs from 1 when the uniform is 0, giving time 0, down to Exp(-Lambda * MaxTime) when
      ' it is 1, giving exactly MaxTime.
      Temp = 1.0# - RandomUniform * (1.0# - Exp(-Lambda * MaxTime))
      Result = -NumericHelpers.NaturalLogSafe(Temp) / Lambda
    Else
      Result = MaxTime * RandomUniform
    End If

    Return Result
  End Function

  ''' <summary>
  ''' -Log(U) / Lambda is the inverse-CDF draw of an exponential with mean 1/Lambda; a Lambda of
  ''' zero or below returns the key-9 value instead of a time.
  ''' </summary>
  Function SampleExponentialWaitTime(ByRef Lambda As Double) As Double
    Dim Result As Double
    Dim RandomUniform As Double = DistributionSampling.NextUniform()

    If Lambda > 0.0# Then
      Result = -Log(RandomUniform) / Lambda
    Else
      Result = ConstantTable2.ConstantKeyValue(9)
    End If

    Return Result
  End Function

  ''' <summary>
  ''' Returns a weighted log-rank Z for group 1 against group 2 at the cut-off. Subjects are
  ''' truncated, pooled, sorted and collapsed to one row per event time, and weighted
  ''' observed-minus-expected events are summed over the root of the summed variances. Rho and Gamma
  ''' are used only when TimeWeight is 11.
  ''' </summary>
  Function ComputeWeightedLogRank(ByVal N1 As Integer,
                                  ByVal N2 As Integer,
                                  ByRef X1Surv() As PowerTypes.SurvivalHazardType,
                                  ByRef X2Surv() As PowerTypes.SurvivalHazardType,
                                  ByRef TimeIndex As Integer,
                                  ByRef XTime() As Double,
                                  ByRef TimeWeight As Integer,
                                  ByRef Rho As Double,
                                  ByVal Gamma As Double,
                                  ByRef NumEvents1 As Double,
                                  ByRef NumEvents2 As Double) As Object
    Dim nSummary As Integer
    Dim t() As PowerTypes.Surv2Type
    Dim SortNdx() As Integer
    Dim Summary() As PowerTypes.SurvSummaryType
    Dim AtRisk1 As Integer, AtRisk2 As Integer
    Dim EventAtTime As Boolean
    Dim PrevAtRisk1 As Integer, PrevAtRisk2 As Integer
    Dim i As Integer, iatrisk1 As Integer, iatrisk2 As Integer
    ' Sized for every subject and trimmed after collection; index 0 is unused, matching the
    ' 1-based loops.
    Dim Surv(N1 + N2) As PowerTypes.Surv2Type
    Dim X(N1 + N2) As Double
    Dim OldIatrisk1 As Integer, OldIatrisk2 As Integer
    Dim Peto As Double, KM As Double
    Dim sm2 As Double, sm21 As Double
    Dim Score As Double, VarianceHat As Double
    Dim Result As Double

    iatrisk1 = 0
    NumEvents1 = 0.0#
    NumEvents2 = 0.0#

    Dim Time As Double = XTime(TimeIndex)

    '*************************************************************
    'This section collects the subjects who have started by the given time
    '*************************************************************
    For i = 1 To N1

      ' Uses <=, so a subject starting exactly at the cut-off is kept with zero follow-up.
      If X1Surv(i).StartTime <= Time Then

        iatrisk1 += 1

        ' Group 1 entries fill Surv(1..OldIatrisk1) and group 2 entries are appended after them,
        ' which is why the second loop offsets by OldIatrisk1.
        Surv(iatrisk1).Group = 1

        If X1Surv(i).StartTime + X1Surv(i).SurvTime < Time Then

          Surv(iatrisk1).Time = X1Surv(i).SurvTime
          Surv(iatrisk1).Event1Censor0 = X1Surv(i).Event1Censor0
          If X1Surv(i).Event1Censor0 = 1 Then
            NumEvents1 = NumEvents1 + 1.0#
          End If
        Else

          Surv(iatrisk1).Time = Time - X1Surv(i).StartTime
          Surv(iatrisk1).Event1Censor0 = 0
        End If

        ' X copies the follow-up times into a plain array for sorting, at the same positions as in
        ' Surv.
        X(iatrisk1) = Surv(iatrisk1).Time

      End If
    Next i

    OldIatrisk1 = iatrisk1
    iatrisk2 = 0

    For i = 1 To N2

      If X2Surv(i).StartTime <= Time Then

        iatrisk2 += 1
        Surv(iatrisk2 + OldIatrisk1).Group = 2

        If X2Surv(i).StartTime + X2Surv(i).SurvTime < Time Then

          Surv(iatrisk2 + OldIatrisk1).Time = X2Surv(i).SurvTime
          Surv(iatrisk2 + OldIatrisk1).Event1Censor0 = X2Surv(i).Event1Censor0

          If X2Surv(i).Event1Censor0 = 1 Then
            NumEvents2 = NumEvents2 + 1.0#
          End If

        Else
          Surv(iatrisk2 + OldIatrisk1).Time = Time - X2Surv(i).StartTime
          Surv(iatrisk2 + OldIatrisk1).Event1Censor0 = 0
        End If

        X(iatrisk2 + OldIatrisk1) = Surv(iatrisk2 + OldIatrisk1).Time

      End If

    Next i
    OldIatrisk2 = iatrisk2
    '*************************************************************

    ReDim Preserve Surv(OldIatrisk1 + OldIatrisk2)
    ReDim Preserve X(OldIatrisk1 + OldIatrisk2)
    ReDim SortNdx(OldIatrisk1 + OldIatrisk2)

    ' The pass below reads Surv through SortNdx and treats neighbouring entries as possible ties,
    ' so it depends on SortNdx listing the entries in time order.
    GradientSorter.MySort(OldIatrisk1 + OldIatrisk2, X, SortNdx)
    ReDim t(OldIatrisk1 + OldIatrisk2)
    ReDim Summary(OldIatrisk1 + OldIatrisk2)
    nSummary = 0
    ' Both counts start with every included subject and drop by one as each entry is passed,
    ' whether it is an event or a censoring.
    AtRisk1 = OldIatrisk1
    AtRisk2 = OldIatrisk2

    For i = 1 To OldIatrisk1 + OldIatrisk2
      t(i).Time = Surv(SortNdx(i)).Time
      t(i).Event1Censor0 = Surv(SortNdx(i)).Event1Censor0
      t(i).Group = Surv(SortNdx(i)).Group

      ' Each Summary row is one distinct event time. It holds the at-risk counts from before
      ' anything at that time was removed (the PrevAtRisk snapshot) and the events in each group.
      If i = 1 Then
        PrevAtRisk1 = AtRisk1
        PrevAtRisk2 = AtRisk2
        If t(i).Event1Censor0 = 1 Then
          EventAtTime = True
          nSummary = 1
          Summary(nSummary).Time = t(i).Time
          Summary(nSummary).Y1 = PrevAtRisk1
          Summary(nSummary).Y2 = PrevAtRisk2
          If t(i).Group = 1 Then
            AtRisk1 -= 1
            Summary(nSummary).d1 = 1
          Else
            AtRisk2 -= 1
            Summary(nSummary).d2 = 1
          End If
        ElseIf t(i).Group = 1 Then
          AtRisk1 -= 1
        Else
          AtRisk2 -= 1
        End If

      ElseIf Abs(t(i).Time - t(i - 1).Time) < ConstantTable2.ConstantKeyValue(103) Then
        'Tied with the previous time
        If EventAtTime Then
          If t(i).Group = 1 Then
            AtRisk1 -= 1
            If t(i).Event1Censor0 = 1 Then
              Summary(nSummary).d1 += 1
            End If
          Else
            AtRisk2 -= 1
            If t(i).Event1Censor0 = 1 Then
              Summary(nSummary).d2 += 1
            End If
          End If
        ElseIf t(i).Event1Censor0 = 1 Then
          EventAtTime = True
          nSummary += 1
          Summary(nSummary).Time = t(i).Time
          Summary(nSummary).Y1 = PrevAtRisk1
          Summary(nSummary).Y2 = PrevAtRisk2
          If t(i).Group = 1 Then
            AtRisk1 -= 1
            Summary(nSummary).d1 += 1
          Else
            AtRisk2 -= 1
            Summary(nSummary).d2 += 1
          End If
        ElseIf t(i).Group = 1 Then
          AtRisk1 -= 1
        Else
          AtRisk2 -= 1
        End If

      Else
        ' At a new time, snapshot the counts left after all earlier times and clear the flag, so a
        ' censoring here cannot add to the previous row.
        PrevAtRisk1 = AtRisk1
        PrevAtRisk2 = AtRisk2
        EventAtTime = False
        If t(i).Event1Censor0 = 1 Then
          EventAtTime = True
          nSummary += 1
          Summary(nSummary).Time = t(i).Time
          Summary(nSummary).Y1 = PrevAtRisk1
          Summary(nSummary).Y2 = PrevAtRisk2
          If t(i).Group = 1 Then
            AtRisk1 -= 1
            Summary(nSummary).d1 += 1
          Else
            AtRisk2 -= 1
            Summary(nSummary).d2 += 1
          End If
        ElseIf t(i).Group = 1 Then
          AtRisk1 -= 1
        Else
          AtRisk2 -= 1
        End If
      End If
    Next i

    ' Trims Summary to the rows actually filled; with no events it keeps only the unused index 0.
    ReDim Preserve Summary(nSummary)

    sm2 = 0.0#
    sm21 = 0.0#
    Peto = 1.0#
    KM = 1.0#

    For i = 1 To nSummary
      With Summary(i)
        .Y = .Y1 + .Y2
        .d = .d1 + .d2
        ' Peto is updated before the weight is chosen, so weights 4 and 5 include this time's
        ' factor. KM is updated only afterwards, so KM-based weights use the estimate from just
        ' before this time.
        Peto *= 1.0# - .d / (.Y + 1)

        Select Case TimeWeight
          Case 1
            .Weight = 1.0#
          Case 2
            .Weight = .Y
          Case 3
            .Weight = Sqrt(Abs(.Y))
          Case 4 'GW - Peto's Modification
            .Weight = Peto
          Case 5
            .Weight = Peto * .Y / (.Y + 1.0#)
          Case 6
            .Weight = KM
          Case 7
            .Weight = Sqrt(KM) * Sqrt(1.0# - KM)
          Case 8
            .Weight = KM * (1.0# - KM)
          Case 9
            .Weight = 1.0# - KM
          Case 10
            .Weight = Sqrt(KM) * (1.0# - KM) * (1.0# - KM)
          Case 11
            ' This is the Fleming-Harrington form; TimeWeight values outside 1 to 11 assign no
            ' weight here.
            .Weight = Pow(KM, Rho) * Pow(1.0# - KM, Gamma)
        End Select

        ' Rows with no one at risk are skipped for KM, score and variance, which avoids dividing
        ' by zero.
        If .Y > 0.0# Then
          KM *= 1.0# - .d / .Y
        End If

        If .Y > 0.0# Then
          ' This is observed minus expected group-1 events at this time. With the example rows and
          ' weight 1, row 1 gives 1 - 1 * 1/3 = 0.667 and row 2 gives 0.
          Score = .Weight * (.d1 - .Y1 * .d / .Y)
          sm2 += Score
        End If

        If .Y > 0.0# Then
          If .Y > 1 Then
            ' This is the hypergeometric variance of group-1 events, using the tie factor (Y -
            ' d)/(Y - 1). Row 1 of the example gives (1/3)(2/3)(2/2)(1) = 0.222, and row 2 gives 0
            ' because Y1 is 0.
            VarianceHat = Pow(.Weight, 2.0#) * (.Y1 / .Y) * (1.0# - .Y1 / .Y) * ((.Y - .d) / (.Y - 1.0#)) * .d
          Else 'Avoid case n=1 divide by zero
            VarianceHat = Pow(.Weight, 2.0#) * (.Y1 / .Y) * (1.0# - .Y1 / .Y) * .d
          End If

          sm21 += VarianceHat
        End If
      End With
    Next i

    ' In the example, 0.667 / Sqrt(0.222) ≈ 1.41. With no events, or with every term zero, the
    ' key-9 value is returned.
    If sm21 > 0.0# Then
      Result = sm2 / Sqrt(sm21)
    Else
      Result = ConstantTable2.ConstantKeyValue(9)
    End If

    Return Result
  End Function

End Module
