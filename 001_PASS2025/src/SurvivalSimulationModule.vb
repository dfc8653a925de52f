''' <summary>
''' Turns one column of a scenario table into settings for a simulated two-group survival trial,
''' simulates enrollment, loss, NC switching and event times for each subject, and scores a weighted
''' log-rank test. BuildHazardParameters reads column L of a, converts the entered values into
''' hazards according to HType, and fills S plus the three RandSurvivalType records m1, m2 and m3.
''' GenerateSurvivalData consumes one such record and writes a StudyTime table of start times,
''' follow-up times and event flags. ComputeWeightedLogRankSummary reads two tables with those same
''' fields, cuts follow-up at calendar time ET and returns a standardized statistic.
''' ComputeAlphaStatistic is called from BuildHazardParameters once the group sizes are set.
''' </summary>
Module SurvivalSimulationModule
    ''' <summary>
    ''' Each setting comes from row k of column L of a; when ColFlag(k).ColFlag is 1 the per-period
    ''' values ColFlag(k).X(1..UBd) replace the single value in the m1, m2 and m3 vectors. Rows used
    ''' are 1 and 2 for event hazards, 48 and 67 for NC hazards, 6 and 12 for loss, 31 and 18 for NC
    ''' rates, and 24 for accrual. The blocks below must keep their order, because m2 can scale m1's
    ''' hazards, m1 can copy m2's, and m3 reuses both.
    ''' </summary>
    Public Sub BuildHazardParameters(ByRef HVal As Double, ByRef HType As PASS_2025.Enums._LRType, ByRef ColFlag() As PowerTypes.PassArrayType, ByRef IsHazardCols As Integer, ByRef IsLossCols As Integer, ByRef L As Integer, ByRef S As SimulationMath.PASSSurv2SimType, ByRef a(,) As Double, ByRef Sim As PowerTypes.PassTSimSeqType, ByRef m1 As PowerTypes.RandSurvivalType, ByRef m2 As PowerTypes.RandSurvivalType, ByRef m3 As PowerTypes.RandSurvivalType, ByRef UBd As Integer, ByRef UBa As Integer, ByRef frmPnl As PASS_2025.PanelFrm)

        Dim J As Integer


        IsHazardCols = 0
        IsLossCols = 0


        ' HType picks how an entered value x becomes a hazard rate: 1 uses x as is, 2 uses ln2/x,
        ' 3 uses -ln(x)/HVal and 4 uses -ln(1-x)/HVal. Any other HType leaves Mean1, Mean2 and
        ' both NCHazRate fields unchanged, so D0 below is then built from whatever values S
        ' already held.
        Select Case HType
            Case 1
                S.Mean1 = a(1, L)
                S.Mean2 = a(2, L)
                S.NCHazRate1 = a(48, L)
                S.NCHazRate2 = a(67, L)
            ' The rate -ln(0.5)/x is the constant hazard whose survival curve falls to one half at
            ' time x; for x = 10 it gives 0.6931/10 = 0.0693.
            Case 2
                ' When a row holds per-period columns, S keeps the raw a value without conversion;
                ' only the m1, m2 and m3 vectors below convert the column values.
                If ColFlag(1).ColFlag = 1 Then
                    S.Mean1 = a(1, L)
                Else
                    S.Mean1 = (-Math.Log(1 - 0.5) / a(1, L))
                End If
                If ColFlag(2).ColFlag = 1 Then
                    S.Mean2 = a(2, L)
                Else
                    ' A nonzero h2Type means row 2 is used as a multiplier on group 1's hazard, as
                    ' the m2 block below does, so the value is stored unconverted.
                    If Sim.h2Type = 0 Then
                        S.Mean2 = (-Math.Log(1 - 0.5) / a(2, L))
                    Else
                        S.Mean2 = a(2, L)
                    End If
                End If
                If ColFlag(48).ColFlag = 1 Then
                    S.NCHazRate1 = a(48, L)
                Else
                    S.NCHazRate1 = (-Math.Log(1 - 0.5) / a(48, L))
                End If
                If ColFlag(67).ColFlag = 1 Then
                    S.NCHazRate2 = a(67, L)
                Else
                    S.NCHazRate2 = (-Math.Log(1 - 0.5) / a(67, L))
                End If
            ' The value is read as a proportion still event-free at time HVal; for x = 0.7 and
            ' HVal = 5 the rate is -ln(0.7)/5 = 0.3567/5 = 0.0713.
            Case 3
                If ColFlag(1).ColFlag = 1 Then
                    S.Mean1 = a(1, L)
                Else
                    S.Mean1 = (-Math.Log(a(1, L)) / HVal)
                End If
                If ColFlag(2).ColFlag = 1 Then
                    S.Mean2 = a(2, L)
                Else
                    If Sim.h2Type = 0 Then
                        S.Mean2 = (-Math.Log(a(2, L)) / HVal)
                    Else
                        S.Mean2 = a(2, L)
                    End If
                End If
                If ColFlag(48).ColFlag = 1 Then
                    S.NCHazRate1 = a(48, L)
                Else
                    S.NCHazRate1 = (-Math.Log(a(48, L)) / HVal)
                End If
                If ColFlag(67).ColFlag = 1 Then
                    S.NCHazRate2 = a(67, L)
                Else
                    S.NCHazRate2 = (-Math.Log(a(67, L)) / HVal)
                End If
            ' The value is read as the proportion with an event by time HVal; x = 0.3 with HVal =
            ' 5 gives -ln(0.7)/5 = 0.0713, the same rate as case 3 with x = 0.7.
            Case 4
                If ColFlag(1).ColFlag = 1 Then
                    S.Mean1 = a(1, L)
                Else
                    S.Mean1 = (-Math.Log(1 - a(1, L)) / HVal)
                End If
                If ColFlag(2).ColFlag = 1 Then
                    S.Mean2 = a(2, L)
                Else
                    If Sim.h2Type = 0 Then
                        S.Mean2 = (-Math.Log(1 - a(2, L)) / HVal)
                    Else
                        S.Mean2 = a(2, L)
                    End If
                End If
                If ColFlag(48).ColFlag = 1 Then
                    S.NCHazRate1 = a(48, L)
                Else
                    S.NCHazRate1 = (-Math.Log(1 - a(48, L)) / HVal)
                End If
                If ColFlag(67).ColFlag = 1 Then
                    S.NCHazRate2 = a(67, L)
                Else
                    S.NCHazRate2 = (-Math.Log(1 - a(67, L)) / HVal)
                End If
        End Select

        ' The difference is taken on the converted scale, so under HType 2 to 4 it is a difference
        ' of hazard rates rather than of the entered values.
        S.D0 = S.Mean2 - S.Mean1

        S.Alpha = a(7, L)
        S.Beta = a(15, L)
        S.NTotal = a(8, L)
        S.Prop1 = a(25, L)
        S.Prop2 = 1 - S.Prop1
        ' Fix truncates, so any odd subject goes to group 2; NTotal 101 with Prop1 0.5 gives Size1
        ' 50 and Size2 51.
        S.Size1 = Fix(S.NTotal * S.Prop1)
        S.Size2 = S.NTotal - S.Size1
        S.Loss1 = a(6, L)
        S.Loss2 = a(12, L)
        S.Accrued = a(24, L)
        S.AccrualTime = a(4, L)
        S.TotalTime = a(3, L)
        S.NCRate1 = a(31, L)
        S.NCRate2 = a(18, L)
        ' S.X is sized from the parameter count of the first Sim entry, not from anything in
        ' column L.
        ReDim S.X(Sim.Sim(1).P.LenParms)
        S.Power = 1 - S.Beta
        ' This call must follow the Size1 and Size2 assignments, because the degrees of freedom it
        ' uses are Size1 + Size2 - 2; it fills S.Alpha1 and S.XaValue.
        ComputeAlphaStatistic(S, Sim)
        S.Old1 = ConstantTable2.ConstantKeyValue(9)
        S.Old2 = ConstantTable2.ConstantKeyValue(9)

        ' The per-period vectors are 1-based with length UBd; GenerateSurvivalData reads indices 1
        ' through the rounded TotalTime, so UBd has to reach at least that value.
        ReDim m1.HazardColVals(UBd)
        Select Case HType
            Case 1
                ' With columns, only the per-period vector is filled and IsHazardCols is raised to
                ' 1; with a single value, HazardVal is also set and the same rate is copied into
                ' every period.
                If ColFlag(1).ColFlag = 1 Then
                    m1.IsHazardCols = 1
                    For J = 1 To UBd
                        m1.HazardColVals(J) = ColFlag(1).X(J)
                    Next J
                Else
                    m1.HazardVal = a(1, L)
                    For J = 1 To UBd
                        m1.HazardColVals(J) = a(1, L)
                    Next J
                End If
            Case 2
                If ColFlag(1).ColFlag = 1 Then
                    m1.IsHazardCols = 1
                    For J = 1 To UBd
                        m1.HazardColVals(J) = (-Math.Log(1 - 0.5) / ColFlag(1).X(J))
                    Next J
                Else
                    m1.HazardVal = (-Math.Log(1 - 0.5) / a(1, L))
                    For J = 1 To UBd
                        m1.HazardColVals(J) = (-Math.Log(1 - 0.5) / a(1, L))
                    Next J
                End If
            ' Column values under HType 3 and 4 are converted as -ln(x) with no division by HVal,
            ' so each column entry acts as its own per-period proportion, while the single value
            ' is spread over HVal periods.
            Case 3
                If ColFlag(1).ColFlag = 1 Then
                    m1.IsHazardCols = 1
                    For J = 1 To UBd
                        m1.HazardColVals(J) = (-Math.Log(ColFlag(1).X(J)))
                    Next J
                Else
                    m1.HazardVal = (-Math.Log(a(1, L)) / HVal)
                    For J = 1 To UBd
                        m1.HazardColVals(J) = (-Math.Log(a(1, L)) / HVal)
                    Next J
                End If
            Case 4
                If ColFlag(1).ColFlag = 1 Then
                    m1.IsHazardCols = 1
                    For J = 1 To UBd
                        m1.HazardColVals(J) = (-Math.Log(1 - ColFlag(1).X(J)))
                    Next J
                Else
                    m1.HazardVal = (-Math.Log(1 - a(1, L)) / HVal)
                    For J = 1 To UBd
                        m1.HazardColVals(J) = (-Math.Log(1 - a(1, L)) / HVal)
                    Next J
                End If
        End Select

        m1.AccrualTime = a(4, L)
        m1.TotalTime = a(3, L)

        ' ColFlag(24).ColFlag selects the accrual pattern: 0 or 2 gives pattern 2, uniform entry;
        ' 1 gives pattern 1 with per-period weights from the column; 3 gives pattern 12; anything
        ' else gives 7. Patterns 12 and 7 both reach the Case Else branch in GenerateSurvivalData.
        ' Only pattern 1 uses the AccrualPatternColVals values; the others are zero-filled.
        ReDim m1.AccrualPatternColVals(UBa)
        Select Case ColFlag(24).ColFlag
            Case 0, 2
                m1.AccrualPattern = 2
                For J = 1 To UBa
                    m1.AccrualPatternColVals(J) = 0
                Next J
            Case 1
                m1.AccrualPattern = 1
                For J = 1 To UBa
                    m1.AccrualPatternColVals(J) = ColFlag(24).X(J)
                Next J
            Case 3
                m1.AccrualPattern = 12
                For J = 1 To UBa
                    m1.AccrualPatternColVals(J) = 0
                Next J
            Case Else
                m1.AccrualPattern = 7
                For J = 1 To UBa
                    m1.AccrualPatternColVals(J) = 0
                Next
        End Select

        ' Group 1 loss comes from row 6 and its NC rate from row 31 below, each taken per period
        ' as a probability.
        ReDim m1.LossColVals(UBd)
        If ColFlag(6).ColFlag = 1 Then
            m1.IsLossCols = 1
            For J = 1 To UBd
                m1.LossColVals(J) = ColFlag(6).X(J)
            Next J
        Else
            m1.LossVal = a(6, L)
            For J = 1 To UBd
                m1.LossColVals(J) = a(6, L)
            Next J
        End If
        ReDim m1.NCColVals(UBd)
        If ColFlag(31).ColFlag = 1 Then
            m1.IsNCCols = 1
            For J = 1 To UBd
                m1.NCColVals(J) = ColFlag(31).X(J)
            Next J
        Else
            m1.NCVal = a(31, L)
            For J = 1 To UBd
                m1.NCColVals(J) = a(31, L)
            Next J
        End If

        ' NChStart controls how GenerateSurvivalData indexes the NC hazard after a subject
        ' switches: by calendar period when it is 1, or by periods since the switch otherwise.
        m1.NChStart = Sim.NCh1Start

        ' For group 2, h2Type 0 converts row 2 exactly as row 1 is converted for group 1; any
        ' other h2Type treats row 2 as a ratio applied to group 1's hazard.
        ReDim m2.HazardColVals(UBd)
        Select Case HType
            Case 1
                If ColFlag(2).ColFlag = 1 Then
                    m2.IsHazardCols = 1
                    For J = 1 To UBd
                        If Sim.h2Type = 0 Then
                            m2.HazardColVals(J) = ColFlag(2).X(J)
                        Else
                            ' The ratio multiplies m1's hazard period by period, which is why
                            ' m1.HazardColVals must already be filled; a ratio of 0.5 on a group 1
                            ' rate of 0.0713 gives 0.0357.
                            m2.HazardColVals(J) = ColFlag(2).X(J) * m1.HazardColVals(J)
                        End If
                    Next J
                Else
                    If Sim.h2Type = 0 Then
                        m2.HazardVal = a(2, L)
                        For J = 1 To UBd
                            m2.HazardColVals(J) = a(2, L)
                        Next
                    Else
                        ' HazardVal is only given a value when m1 holds a single rate; with
                        ' per-period group 1 rates there is no single product to store.
                        If m1.IsHazardCols = 0 Then
                            m2.HazardVal = a(2, L) * m1.HazardVal
                        End If
                        For J = 1 To UBd
                            m2.HazardColVals(J) = a(2, L) * m1.HazardColVals(J)
                        Next J
                    End If
                End If
            Case 2
                If ColFlag(2).ColFlag = 1 Then
                    m2.IsHazardCols = 1
                    For J = 1 To UBd
                        If Sim.h2Type = 0 Then
                            m2.HazardColVals(J) = (-Math.Log(1 - 0.5) / ColFlag(2).X(J))
                        Else
                            m2.HazardColVals(J) = ColFlag(2).X(J) * m1.HazardColVals(J)
                        End If
                    Next J
                Else
                    If Sim.h2Type = 0 Then
                        m2.HazardVal = (-Math.Log(1 - 0.5) / a(2, L))
                        For J = 1 To UBd
                            m2.HazardColVals(J) = (-Math.Log(1 - 0.5) / a(2, L))
                        Next J
                    Else
                        If m1.IsHazardCols = 0 Then
                            m2.HazardVal = a(2, L) * m1.HazardVal
                        End If
                        For J = 1 To UBd
                            m2.HazardColVals(J) = a(2, L) * m1.HazardColVals(J)
                        Next J
                    End If
                End If
            Case 3
                If ColFlag(2).ColFlag = 1 Then
                    m2.IsHazardCols = 1
                    For J = 1 To UBd
                        If Sim.h2Type = 0 Then
                            m2.HazardColVals(J) = (-Math.Log(ColFlag(2).X(J)))
                        Else
                            m2.HazardColVals(J) = ColFlag(2).X(J) * m1.HazardColVals(J)
                        End If
                    Next J
                Else
                    If Sim.h2Type = 0 Then
                        m2.HazardVal = (-Math.Log(a(2, L)) / HVal)
                        For J = 1 To UBd
                            m2.HazardColVals(J) = (-Math.Log(a(2, L)) / HVal)
                        Next J
                    Else
                        If m1.IsHazardCols = 0 Then
                            m2.HazardVal = a(2, L) * m1.HazardVal
                        End If
                        For J = 1 To UBd
                            m2.HazardColVals(J) = a(2, L) * m1.HazardColVals(J)
                        Next J
                    End If
                End If
            ' Under HType 4 the ratio scales the event proportion before conversion, not the
            ' hazard: with a(1) 0.4, ratio 0.5 and HVal 1, the rate is -ln(1 - 0.2) = 0.2231
            ' against -ln(0.6) = 0.5108 for group 1.
            Case 4
                If ColFlag(2).ColFlag = 1 Then
                    m2.IsHazardCols = 1
                    For J = 1 To UBd
                        If Sim.h2Type = 0 Then
                            m2.HazardColVals(J) = (-Math.Log(1 - ColFlag(2).X(J)))
                        Else
                            ' When group 1 is per period, each period uses its own group 1 column
                            ' value times the ratio, unscaled by HVal, matching how m1's column
                            ' values were converted.
                            If m1.IsHazardCols = 1 Then
                                m2.HazardColVals(J) = (-Math.Log(1 - ColFlag(1).X(J) * ColFlag(2).X(J)))
                            Else
                                m2.HazardColVals(J) = (-Math.Log(1 - a(1, L) * ColFlag(2).X(J)) / HVal)
                            End If
                        End If
                    Next J
                Else
                    If Sim.h2Type = 0 Then
                        m2.HazardVal = (-Math.Log(1 - a(2, L)) / HVal)
                        For J = 1 To UBd
                            m2.HazardColVals(J) = (-Math.Log(1 - a(2, L)) / HVal)
                        Next J
                    Else
                        If m1.IsHazardCols = 0 Then
                            m2.HazardVal = (-Math.Log(1 - a(1, L) * a(2, L)) / HVal)
                            For J = 1 To UBd
                                m2.HazardColVals(J) = (-Math.Log(1 - a(1, L) * a(2, L)) / HVal)
                            Next J
                        Else
                            For J = 1 To UBd
                                m2.HazardColVals(J) = (-Math.Log(1 - ColFlag(1).X(J) * a(2, L)))
                            Next J
                        End If
                    End If
                End If
        End Select
        m2.AccrualTime = a(4, L)
        m2.TotalTime = a(3, L)

        ReDim m2.AccrualPatternColVals(UBa)
        Select Case ColFlag(24).ColFlag
            Case 0, 2
                m2.AccrualPattern = 2
                For J = 1 To UBa
                    m2.AccrualPatternColVals(J) = 0
                Next J
            Case 1
                m2.AccrualPattern = 1
                For J = 1 To UBa
                    m2.AccrualPatternColVals(J) = ColFlag(24).X(J)
                Next J
            Case 3
                m2.AccrualPattern = 12
                For J = 1 To UBa
                    m2.AccrualPatternColVals(J) = 0
                Next J
            Case Else
                m2.AccrualPattern = 7
                For J = 1 To UBa
                    m2.AccrualPatternColVals(J) = 0
                Next
        End Select

        ReDim m2.LossColVals(UBd)
        If ColFlag(12).ColFlag = 1 Then
            m2.IsLossCols = 1
            For J = 1 To UBd
                m2.LossColVals(J) = ColFlag(12).X(J)
            Next J
        Else
            m2.LossVal = a(12, L)
            For J = 1 To UBd
                m2.LossColVals(J) = a(12, L)
            Next J
        End If

        ' Group 2 takes loss from row 12 and its NC rate from row 18, mirroring rows 6 and 31 for
        ' group 1.
        ReDim m2.NCColVals(UBd)
        If ColFlag(18).ColFlag = 1 Then
            m2.IsNCCols = 1
            For J = 1 To UBd
                m2.NCColVals(J) = ColFlag(18).X(J)
            Next J
        Else
            m2.NCVal = a(18, L)
            For J = 1 To UBd
                m2.NCColVals(J) = a(18, L)
            Next J
        End If
        m2.NChStart = Sim.NCh2Start

        ' m2.NCHazardColVals is the hazard group 2 subjects follow after their NC time.
        ReDim m2.NCHazardColVals(UBd)
        Select Case HType
            Case 1
                ' With NC2Copyh1 set to 1, group 2's post-switch hazard is exactly group 1's event
                ' hazard vector; NCHazardVal is filled only when group 1 used a single value, and
                ' IsNCHazardCols follows ColFlag(1).
                If Sim.NC2Copyh1 = 1 Then
                    If ColFlag(1).ColFlag = 1 Then
                        m2.IsNCHazardCols = 1
                    Else
                        m2.NCHazardVal = a(1, L)
                    End If
                    For J = 1 To UBd
                        m2.NCHazardColVals(J) = m1.HazardColVals(J)
                    Next J
                Else
                    If ColFlag(67).ColFlag = 1 Then
                        m2.IsNCHazardCols = 1
                        For J = 1 To UBd
                            m2.NCHazardColVals(J) = ColFlag(67).X(J)
                        Next J
                    Else
                        m2.NCHazardVal = a(67, L)
                        For J = 1 To UBd
                            m2.NCHazardColVals(J) = a(67, L)
                        Next J
                    End If
                End If
            Case 2
                If Sim.NC2Copyh1 = 1 Then
                    If ColFlag(1).ColFlag = 1 Then
                        m2.IsNCHazardCols = 1
                    Else
                        m2.NCHazardVal = (-Math.Log(1 - 0.5) / a(1, L))
                    End If
                    For J = 1 To UBd
                        m2.NCHazardColVals(J) = m1.HazardColVals(J)
                    Next J
                Else
                    If ColFlag(67).ColFlag = 1 Then
                        m2.IsNCHazardCols = 1
                        For J = 1 To UBd
                            m2.NCHazardColVals(J) = (-Math.Log(1 - 0.5) / ColFlag(67).X(J))
                        Next J
                    Else
                        m2.NCHazardVal = (-Math.Log(1 - 0.5) / a(67, L))
                        For J = 1 To UBd
                            m2.NCHazardColVals(J) = (-Math.Log(1 - 0.5) / a(67, L))
                        Next J
                    End If
                End If
            Case 3
                If Sim.NC2Copyh1 = 1 Then
                    If ColFlag(1).ColFlag = 1 Then
                        m2.IsNCHazardCols = 1
                    Else
                        m2.NCHazardVal = (-Math.Log(a(1, L)) / HVal)
                    End If
                    For J = 1 To UBd
                        m2.NCHazardColVals(J) = m1.HazardColVals(J)
                    Next J
                Else
                    If ColFlag(67).ColFlag = 1 Then
                        m2.IsNCHazardCols = 1
                        For J = 1 To UBd
                            m2.NCHazardColVals(J) = (-Math.Log(ColFlag(67).X(J)))
                        Next J
                    Else
                        m2.NCHazardVal = (-Math.Log(a(67, L)) / HVal)
                        For J = 1 To UBd
                            m2.NCHazardColVals(J) = (-Math.Log(a(67, L)) / HVal)
                        Next J
                    End If
                End If
            Case 4
                If Sim.NC2Copyh1 = 1 Then
                    If ColFlag(1).ColFlag = 1 Then
                        m2.IsNCHazardCols = 1
                    Else
                        m2.NCHazardVal = (-Math.Log(1 - a(1, L)) / HVal)
                    End If
                    For J = 1 To UBd
                        m2.NCHazardColVals(J) = m1.HazardColVals(J)
                    Next J
                Else
                    If ColFlag(67).ColFlag = 1 Then
                        m2.IsNCHazardCols = 1
                        For J = 1 To UBd
                            m2.NCHazardColVals(J) = (-Math.Log(1 - ColFlag(67).X(J)))
                        Next J
                    Else
                        m2.NCHazardVal = (-Math.Log(1 - a(67, L)) / HVal)
                        For J = 1 To UBd
                            m2.NCHazardColVals(J) = (-Math.Log(1 - a(67, L)) / HVal)
                        Next J
                    End If
                End If
        End Select

        ' This block reads m2.HazardColVals, so it has to run after the m2 hazard block above.
        ReDim m1.NCHazardColVals(UBd)
        Select Case HType
            Case 1
                ' With NC1Copyh2 set to 1, group 1's post-switch hazard copies group 2's event
                ' hazard vector, including any ratio applied through h2Type.
                If Sim.NC1Copyh2 = 1 Then
                    If ColFlag(2).ColFlag = 1 Then
                        m1.IsNCHazardCols = 1
                    Else
                        If Sim.h2Type = 0 Then
                            m1.NCHazardVal = a(2, L)
                        Else
                            If m1.IsHazardCols = 0 Then
                                m1.NCHazardVal = a(2, L) * m1.HazardVal
                            End If
                        End If
                    End If
                    For J = 1 To UBd
                        m1.NCHazardColVals(J) = m2.HazardColVals(J)
                    Next J
                Else
                    If ColFlag(48).ColFlag = 1 Then
                        m1.IsNCHazardCols = 1
                        For J = 1 To UBd
                            m1.NCHazardColVals(J) = ColFlag(48).X(J)
                        Next J
                    Else
                        m1.NCHazardVal = a(48, L)
                        For J = 1 To UBd
                            m1.NCHazardColVals(J) = a(48, L)
                        Next J
                    End If
                End If
            Case 2
                If Sim.NC1Copyh2 = 1 Then
                    If ColFlag(2).ColFlag = 1 Then
                        m1.IsNCHazardCols = 1
                    Else
                        If Sim.h2Type = 0 Then
                            m1.NCHazardVal = (-Math.Log(1 - 0.5) / a(2, L))
                        Else
                            If m1.IsHazardCols = 0 Then
                                m1.NCHazardVal = a(2, L) * m1.HazardVal
                            End If
                        End If
                    End If
                    For J = 1 To UBd
                        m1.NCHazardColVals(J) = m2.HazardColVals(J)
                    Next J
                Else
                    If ColFlag(48).ColFlag = 1 Then
                        m1.IsNCHazardCols = 1
                        For J = 1 To UBd
                            m1.NCHazardColVals(J) = (-Math.Log(1 - 0.5) / ColFlag(48).X(J))
                        Next J
                    Else
                        m1.NCHazardVal = (-Math.Log(1 - 0.5) / a(48, L))
                        For J = 1 To UBd
                            m1.NCHazardColVals(J) = (-Math.Log(1 - 0.5) / a(48, L))
                        Next J
                    End If
                End If
            Case 3
                If Sim.NC1Copyh2 = 1 Then
                    If ColFlag(2).ColFlag = 1 Then
                        m1.IsNCHazardCols = 1
                    Else
                        If Sim.h2Type = 0 Then
                            m1.NCHazardVal = (-Math.Log(a(2, L)) / HVal)
                        Else
                            If m1.IsHazardCols = 0 Then
                                m1.NCHazardVal = a(2, L) * m1.HazardVal
                            End If
                        End If
                    End If
                    For J = 1 To UBd
                        m1.NCHazardColVals(J) = m2.HazardColVals(J)
                    Next J
                Else
                    If ColFlag(48).ColFlag = 1 Then
                        m1.IsNCHazardCols = 1
                        For J = 1 To UBd
                            m1.NCHazardColVals(J) = (-Math.Log(ColFlag(48).X(J)))
                        Next J
                    Else
                        m1.NCHazardVal = (-Math.Log(a(48, L)) / HVal)
                        For J = 1 To UBd
                            m1.NCHazardColVals(J) = (-Math.Log(a(48, L)) / HVal)
                        Next J
                    End If
                End If
            Case 4
                If Sim.NC1Copyh2 = 1 Then
                    If ColFlag(2).ColFlag = 1 Then
                        m1.IsNCHazardCols = 1
                    Else
                        If Sim.h2Type = 0 Then
                            m1.NCHazardVal = (-Math.Log(1 - a(2, L)) / HVal)
                        Else
                            If m1.IsHazardCols = 0 Then
                                ' Under HType 4 with a ratio, the single value is rebuilt from the
                                ' scaled proportion, matching m2's own single-value rule.
                                m1.NCHazardVal = (-Math.Log(1 - a(1, L) * a(2, L)) / HVal)
                            End If
                        End If
                    End If
                    For J = 1 To UBd
                        m1.NCHazardColVals(J) = m2.HazardColVals(J)
                    Next J
                Else
                    If ColFlag(48).ColFlag = 1 Then
                        m1.IsNCHazardCols = 1
                        For J = 1 To UBd
                            m1.NCHazardColVals(J) = (-Math.Log(1 - ColFlag(48).X(J)))
                        Next J
                    Else
                        m1.NCHazardVal = (-Math.Log(1 - a(48, L)) / HVal)
                        For J = 1 To UBd
                            m1.NCHazardColVals(J) = (-Math.Log(1 - a(48, L)) / HVal)
                        Next J
                    End If
                End If
        End Select

        ' m3 always takes group 1's event hazard, built the same way as m1's.
        ReDim m3.HazardColVals(UBd)
        Select Case HType
            Case 1
                If ColFlag(1).ColFlag = 1 Then
                    m3.IsHazardCols = 1
                    For J = 1 To UBd
                        m3.HazardColVals(J) = ColFlag(1).X(J)
                    Next J
                Else
                    m3.HazardVal = a(1, L)
                    For J = 1 To UBd
                        m3.HazardColVals(J) = a(1, L)
                    Next J
                End If
            Case 2
                If ColFlag(1).ColFlag = 1 Then
                    m3.IsHazardCols = 1
                    For J = 1 To UBd
                        m3.HazardColVals(J) = (-Math.Log(1 - 0.5) / ColFlag(1).X(J))
                    Next J
                Else
                    m3.HazardVal = (-Math.Log(1 - 0.5) / a(1, L))
                    For J = 1 To UBd
                        m3.HazardColVals(J) = (-Math.Log(1 - 0.5) / a(1, L))
                    Next J
                End If
            Case 3
                If ColFlag(1).ColFlag = 1 Then
                    m3.IsHazardCols = 1
                    For J = 1 To UBd
                        m3.HazardColVals(J) = (-Math.Log(ColFlag(1).X(J)))
                    Next J
                Else
                    m3.HazardVal = (-Math.Log(a(1, L)) / HVal)
                    For J = 1 To UBd
                        m3.HazardColVals(J) = (-Math.Log(a(1, L)) / HVal)
                    Next J
                End If
            Case 4
                If ColFlag(1).ColFlag = 1 Then
                    m3.IsHazardCols = 1
                    For J = 1 To UBd
                        m3.HazardColVals(J) = (-Math.Log(1 - ColFlag(1).X(J)))
                    Next J
                Else
                    m3.HazardVal = (-Math.Log(1 - a(1, L)) / HVal)
                    For J = 1 To UBd
                        m3.HazardColVals(J) = (-Math.Log(1 - a(1, L)) / HVal)
                    Next J
                End If
        End Select
        m3.AccrualTime = a(4, L)
        m3.TotalTime = a(3, L)

        ReDim m3.AccrualPatternColVals(UBa)
        Select Case ColFlag(24).ColFlag
            Case 0, 2
                m3.AccrualPattern = 2
                For J = 1 To UBa
                    m3.AccrualPatternColVals(J) = 0
                Next J
            Case 1
                m3.AccrualPattern = 1
                For J = 1 To UBa
                    m3.AccrualPatternColVals(J) = ColFlag(24).X(J)
                Next J
            Case 3
                m3.AccrualPattern = 12
                For J = 1 To UBa
                    m3.AccrualPatternColVals(J) = 0
                Next J
            Case Else
                m3.AccrualPattern = 7
                For J = 1 To UBa
                    m3.AccrualPatternColVals(J) = 0
                Next
        End Select

        ReDim m3.LossColVals(UBd)
        ' TrtLossH0 set to 1 gives m3 group 2's loss, NC rate, NC start rule and NC hazard; any
        ' other value gives it group 1's.
        If Sim.TrtLossH0 = 1 Then
            If ColFlag(12).ColFlag = 1 Then
                m3.IsLossCols = 1
                For J = 1 To UBd
                    m3.LossColVals(J) = ColFlag(12).X(J)
                Next J
            Else
                m3.LossVal = a(12, L)
                For J = 1 To UBd
                    m3.LossColVals(J) = a(12, L)
                Next J
            End If
        Else
            If ColFlag(6).ColFlag = 1 Then
                m3.IsLossCols = 1
                For J = 1 To UBd
                    m3.LossColVals(J) = ColFlag(6).X(J)
                Next J
            Else
                m3.LossVal = a(6, L)
                For J = 1 To UBd
                    m3.LossColVals(J) = a(6, L)
                Next J
            End If
        End If
        ReDim m3.NCColVals(UBd)
        If Sim.TrtLossH0 = 1 Then
            If ColFlag(18).ColFlag = 1 Then
                m3.IsNCCols = 1
                For J = 1 To UBd
                    m3.NCColVals(J) = ColFlag(18).X(J)
                Next J
            Else
                m3.NCVal = a(18, L)
                For J = 1 To UBd
                    m3.NCColVals(J) = a(18, L)
                Next J
            End If
            m3.NChStart = Sim.NCh2Start
        Else
            If ColFlag(31).ColFlag = 1 Then
                m3.IsNCCols = 1
                For J = 1 To UBd
                    m3.NCColVals(J) = ColFlag(31).X(J)
                Next J
            Else
                m3.NCVal = a(31, L)
                For J = 1 To UBd
                    m3.NCColVals(J) = a(31, L)
                Next J
            End If
            m3.NChStart = Sim.NCh1Start
        End If

        ' m3's NC hazard follows m2's rule when TrtLossH0 is 1 and m1's rule otherwise, including
        ' the copy options.
        ReDim m3.NCHazardColVals(UBd)
        Select Case HType
            Case 1
                If Sim.TrtLossH0 = 1 Then
                    If Sim.NC2Copyh1 = 1 Then
                        If ColFlag(1).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                        Else
                            m3.NCHazardVal = a(1, L)
                        End If
                        For J = 1 To UBd
                            m3.NCHazardColVals(J) = m1.HazardColVals(J)
                        Next J
                    Else
                        If ColFlag(67).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = ColFlag(67).X(J)
                            Next J
                        Else
                            m3.NCHazardVal = a(67, L)
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = a(67, L)
                            Next J
                        End If
                    End If
                Else
                    If Sim.NC1Copyh2 = 1 Then
                        If ColFlag(2).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                        Else
                            If Sim.h2Type = 0 Then
                                m3.NCHazardVal = a(2, L)
                            Else
                                If m1.IsHazardCols = 0 Then
                                    m3.NCHazardVal = a(2, L) * m1.HazardVal
                                End If
                            End If
                        End If
                        For J = 1 To UBd
                            m3.NCHazardColVals(J) = m2.HazardColVals(J)
                        Next J
                    Else
                        If ColFlag(48).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = ColFlag(48).X(J)
                            Next J
                        Else
                            m3.NCHazardVal = a(48, L)
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = a(48, L)
                            Next J
                        End If
                    End If
                End If
            Case 2
                If Sim.TrtLossH0 = 1 Then
                    If Sim.NC2Copyh1 = 1 Then
                        If ColFlag(1).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                        Else
                            m3.NCHazardVal = (-Math.Log(1 - 0.5) / a(1, L))
                        End If
                        For J = 1 To UBd
                            m3.NCHazardColVals(J) = m1.HazardColVals(J)
                        Next J
                    Else
                        If ColFlag(67).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(1 - 0.5) / ColFlag(67).X(J))
                            Next J
                        Else
                            m3.NCHazardVal = (-Math.Log(1 - 0.5) / a(67, L))
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(1 - 0.5) / a(67, L))
                            Next J
                        End If
                    End If
                Else
                    If Sim.NC1Copyh2 = 1 Then
                        If ColFlag(2).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                        Else
                            If Sim.h2Type = 0 Then
                                m3.NCHazardVal = (-Math.Log(1 - 0.5) / a(2, L))
                            Else
                                If m1.IsHazardCols = 0 Then
                                    m3.NCHazardVal = a(2, L) * m1.HazardVal
                                End If
                            End If
                        End If
                        For J = 1 To UBd
                            m3.NCHazardColVals(J) = m2.HazardColVals(J)
                        Next J
                    Else
                        If ColFlag(48).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(1 - 0.5) / ColFlag(48).X(J))
                            Next J
                        Else
                            m3.NCHazardVal = (-Math.Log(1 - 0.5) / a(48, L))
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(1 - 0.5) / a(48, L))
                            Next J
                        End If
                    End If
                End If
            Case 3
                If Sim.TrtLossH0 = 1 Then
                    If Sim.NC2Copyh1 = 1 Then
                        If ColFlag(1).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                        Else
                            m3.NCHazardVal = (-Math.Log(a(1, L)) / HVal)
                        End If
                        For J = 1 To UBd
                            m3.NCHazardColVals(J) = m1.HazardColVals(J)
                        Next J
                    Else
                        If ColFlag(67).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(ColFlag(67).X(J)))
                            Next J
                        Else
                            m3.NCHazardVal = (-Math.Log(a(67, L)) / HVal)
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(a(67, L)) / HVal)
                            Next J
                        End If
                    End If
                Else
                    If Sim.NC1Copyh2 = 1 Then
                        If ColFlag(2).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                        Else
                            If Sim.h2Type = 0 Then
                                m3.NCHazardVal = (-Math.Log(a(2, L)) / HVal)
                            Else
                                If m1.IsHazardCols = 0 Then
                                    m3.NCHazardVal = a(2, L) * m1.HazardVal
                                End If
                            End If
                        End If
                        For J = 1 To UBd
                            m3.NCHazardColVals(J) = m2.HazardColVals(J)
                        Next J
                    Else
                        If ColFlag(48).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(ColFlag(48).X(J)))
                            Next J
                        Else
                            m3.NCHazardVal = (-Math.Log(a(48, L)) / HVal)
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(a(48, L)) / HVal)
                            Next J
                        End If
                    End If
                End If
            Case 4
                If Sim.TrtLossH0 = 1 Then
                    If Sim.NC2Copyh1 = 1 Then
                        If ColFlag(1).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                        Else
                            m3.NCHazardVal = (-Math.Log(1 - a(1, L)) / HVal)
                        End If
                        For J = 1 To UBd
                            m3.NCHazardColVals(J) = m1.HazardColVals(J)
                        Next J
                    Else
                        If ColFlag(67).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(1 - ColFlag(67).X(J)))
                            Next J
                        Else
                            m3.NCHazardVal = (-Math.Log(1 - a(67, L)) / HVal)
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(1 - a(67, L)) / HVal)
                            Next J
                        End If
                    End If
                Else
                    If Sim.NC1Copyh2 = 1 Then
                        If ColFlag(2).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                        Else
                            If Sim.h2Type = 0 Then
                                m3.NCHazardVal = (-Math.Log(1 - a(2, L)) / HVal)
                            Else
                                If m1.IsHazardCols = 0 Then
                                    m3.NCHazardVal = (-Math.Log(1 - a(1, L) * a(2, L)) / HVal)
                                End If
                            End If
                        End If
                        For J = 1 To UBd
                            m3.NCHazardColVals(J) = m2.HazardColVals(J)
                        Next J
                    Else
                        If ColFlag(48).ColFlag = 1 Then
                            m3.IsNCHazardCols = 1
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(1 - ColFlag(48).X(J)))
                            Next J
                        Else
                            m3.NCHazardVal = (-Math.Log(1 - a(48, L)) / HVal)
                            For J = 1 To UBd
                                m3.NCHazardColVals(J) = (-Math.Log(1 - a(48, L)) / HVal)
                            Next J
                        End If
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Fills StudyTime(1..NTotal) for one group from the settings in S. Each subject gets an entry
    ''' time, a loss time from LossColVals, an NC time from NCColVals, and an event time from
    ''' HazardColVals, switching to NCHazardColVals after the NC time. The earliest of loss, event
    ''' and end of study sets SurvTime and Event1Censor0. Hazards are constant within each
    ''' unit-length period, and each time is drawn by inverting the cumulative hazard at an
    ''' exponential draw.
    ''' </summary>
    Public Sub GenerateSurvivalData(ByRef NTotal As Integer, ByRef S As PowerTypes.RandSurvivalType, ByRef StudyTime() As PowerTypes.SurvivalType)


        Dim I As Integer
        Dim J As Integer
        Dim MT As Integer
        Dim Ptime As Double
        Dim AccShare() As Double
        Dim AccCum() As Double
        Dim AccN() As Integer
        Dim IntervalTime As Integer
        Dim LossHZ() As Double
        Dim LossCum() As Double
        Dim NCHZ() As Double
        Dim NCCum() As Double
        Dim SHZ() As Double
        Dim IPT() As Double
        Dim bi() As Double

        Dim u1 As Double
        Dim v1 As Double
        Dim EventTime1 As Double
        Dim u2 As Double
        Dim v2 As Double
        Dim NCTime2 As Double
        Dim u3 As Double
        Dim v3 As Double
        Dim NCS1 As Double
        Dim Counter As Integer
        Dim TrtOn As Boolean
        Dim XC As Double
        Dim eq1 As Double

        ' The horizon is TotalTime rounded half up: 24.4 gives 24 periods and 24.5 gives 25. Every
        ' per-period vector in S must hold at least that many entries.
        IntervalTime = CInt(Int(S.TotalTime + 0.5))
        ' StudyTime is 1-based; element 0 is allocated but never written.
        ReDim StudyTime(NTotal)

        'Generate Study Times (Recruitment Times)
        If S.AccrualTime = 0 Then
            For I = 1 To NTotal
                StudyTime(I).StartTime = 0
            Next I
        Else
            ' Pattern 1 splits NTotal across MT periods in proportion to the weights. With weights
            ' 1, 1, 2 and NTotal 10, Ptime is 4 and AccCum(1..2) is 0.25 and 0.5. AccN(1) =
            ' Int(2.5+0.5) = 3 and AccN(2) = 5. Period 3 takes the rest.
            If S.AccrualPattern = 1 Then
                MT = CInt(Int(S.AccrualTime + 0.5))
                Ptime = 0

                For I = 1 To MT
                    Ptime = Ptime + S.AccrualPatternColVals(I)
                Next I

                ReDim AccShare(MT)
                ReDim AccCum(MT)
                ReDim AccN(MT)

                AccShare(0) = 0
                AccCum(0) = 0
                AccN(0) = 0
                For I = 1 To MT - 1
                    AccShare(I) = S.AccrualPatternColVals(I) / Ptime
                    AccCum(I) = AccShare(I) + AccCum(I - 1)
                    AccN(I) = CInt(Int(AccCum(I) * NTotal + 0.5))
                Next I
                ' The last cumulative count is forced to NTotal, so rounding can never leave a
                ' subject without a start time; the final weight is therefore never divided by
                ' Ptime.
                AccN(MT) = NTotal
            End If
            Select Case S.AccrualPattern
                Case 1
                    For J = 1 To AccN(1)
                        XC = DistributionSampling.NextUniform()
                        StudyTime(J).StartTime = XC
                    Next J
                    For I = 2 To MT
                        ' Subjects AccN(I-1)+1 through AccN(I) enter at a uniform point inside
                        ' period I, between I-1 and I; in the example above, subjects 4 and 5
                        ' start in period 2.
                        For J = AccN(I - 1) + 1 To AccN(I)
                            XC = DistributionSampling.NextUniform()
                            StudyTime(J).StartTime = XC + I - 1
                        Next J
                    Next I
                ' Entry times are uniform over the accrual period.
                Case 2
                    For I = 1 To NTotal
                        XC = DistributionSampling.NextUniform()
                        StudyTime(I).StartTime = XC * S.AccrualTime

                    Next I
                ' Square root of a uniform draw makes entry density rise linearly toward the end
                ' of accrual: the probability of entering by t is (t/AccrualTime)^2.
                Case 3
                    For I = 1 To NTotal
                        XC = DistributionSampling.NextUniform()
                        StudyTime(I).StartTime = Math.Sqrt(XC * S.AccrualTime * S.AccrualTime)

                    Next I
                ' Inverting 1-(1-t/A)^2 makes entry density fall linearly from the start of
                ' accrual; patterns 7 and 12 from BuildHazardParameters both land here.
                Case Else
                    For I = 1 To NTotal
                        XC = DistributionSampling.NextUniform()
                        StudyTime(I).StartTime = S.AccrualTime * (1 - Math.Sqrt(1 - XC))
                    Next I
            End Select
        End If
        'Start Trial
        ReDim LossHZ(IntervalTime)
        ReDim LossCum(IntervalTime)

        ' LossCum(J) is the cumulative loss hazard at the end of period J; index 0 holds 0 so that
        ' period 1 can subtract it.
        LossHZ(0) = 0
        LossCum(0) = 0
        For I = 1 To IntervalTime
            ' A per-period probability p becomes the constant hazard -ln(1-p); p 0.1 gives
            ' 0.10536. The probability must be below 1, or the logarithm has no finite value.
            LossHZ(I) = -Math.Log(1 - S.LossColVals(I))
            LossCum(I) = LossCum(I - 1) + LossHZ(I)
        Next I

        ReDim NCHZ(IntervalTime)
        ReDim NCCum(IntervalTime)
        NCHZ(0) = 0
        NCCum(0) = 0
        For I = 1 To IntervalTime
            NCHZ(I) = -Math.Log(1 - S.NCColVals(I))
            NCCum(I) = NCCum(I - 1) + NCHZ(I)
        Next I

        ' Each subject draws three independent uniforms: loss, NC time and event time, in that
        ' order.
        For I = 1 To NTotal
            u1 = DistributionSampling.NextUniform()
            ' -ln(u) of a uniform is a unit exponential; the first period whose cumulative hazard
            ' exceeds it holds the sampled time.
            v1 = -Math.Log(u1)

            EventTime1 = IntervalTime
            For J = 1 To IntervalTime
                If v1 < LossCum(J) Then
                    ' Linear interpolation inside the period: with hazard 0.10536 each period and
                    ' v1 0.3, period 3 is the first with LossCum above 0.3 (0.31608). The time is
                    ' 2 + (0.3 - 0.21072)/0.10536 = 2.847.
                    EventTime1 = (v1 - LossCum(J - 1)) / LossHZ(J) + J - 1
                    Exit For
                End If
            Next J

            u2 = DistributionSampling.NextUniform()
            v2 = -Math.Log(u2)
            ' A subject who does not switch within the horizon keeps NCTime2 equal to
            ' IntervalTime; a subject who does switch always has NCTime2 strictly below it.
            NCTime2 = IntervalTime
            For J = 1 To IntervalTime
                If v2 < NCCum(J) Then
                    NCTime2 = (v2 - NCCum(J - 1)) / NCHZ(J) + J - 1
                    Exit For
                End If
            Next J




            ' No switch: the event time comes from the event hazard alone over the whole horizon,
            ' and stays IntervalTime if the draw exceeds the total cumulative hazard.
            If NCTime2 = IntervalTime Then


                ReDim SHZ(IntervalTime)
                ReDim IPT(IntervalTime)

                SHZ(0) = 0
                IPT(0) = 0
                For J = 1 To IntervalTime
                    SHZ(J) = S.HazardColVals(J)
                    IPT(J) = IPT(J - 1) + SHZ(J)
                Next J

                u3 = DistributionSampling.NextUniform()
                v3 = -Math.Log(u3)


                NCS1 = IntervalTime
                For J = 1 To IntervalTime
                    If v3 < IPT(J) Then
                        NCS1 = (v3 - IPT(J - 1)) / SHZ(J) + J - 1
                        Exit For
                    End If
                Next J

            Else


                ' After a switch, the period that contains NCTime2 is split in two, which adds a
                ' segment; hence the extra slot. bi(J) is the end time of segment J, SHZ(J) its
                ' hazard and IPT(J) the cumulative hazard at bi(J).
                ReDim SHZ(IntervalTime + 1)
                ReDim IPT(IntervalTime + 1)
                ReDim bi(IntervalTime + 1)

                SHZ(0) = 0
                IPT(0) = 0
                bi(0) = 0
                ' TrtOn becomes True once the switch segment has been built; from then on every
                ' segment is stored one index higher than its loop period.
                TrtOn = False
                For J = 1 To IntervalTime

                    If TrtOn = True Then


                        ' Calendar alignment: segment J+1 covers period J, from J-1 to J, and uses
                        ' the NC hazard entry for period J.
                        If S.NChStart = 1 Then

                            bi(J + 1) = J
                            SHZ(J + 1) = S.NCHazardColVals(J)

                            IPT(J + 1) = IPT(J) + SHZ(J + 1)

                        Else

                            ' Switch alignment: segments are unit length and measured from
                            ' NCTime2, so the Counter-th one ends at NCTime2 + Counter and uses NC
                            ' hazard entry Counter.
                            Counter = Counter + 1
                            bi(J + 1) = NCTime2 + Counter
                            SHZ(J + 1) = S.NCHazardColVals(Counter)

                            IPT(J + 1) = IPT(J) + SHZ(J + 1)
                            ' The last segment is cut at the horizon and only its covered part
                            ' adds hazard. With NCTime2 2.4 and IntervalTime 5, it runs from 4.4
                            ' to 5 and adds 0.6 times NC hazard entry 3.
                            If J = IntervalTime Then
                                bi(J + 1) = IntervalTime
                                IPT(J + 1) = IPT(J) + (IntervalTime - bi(J)) * SHZ(J + 1)
                            End If
                        End If
                    Else

                        bi(J) = J
                        SHZ(J) = S.HazardColVals(J)
                        IPT(J) = IPT(J - 1) + SHZ(J)

                        ' NCTime2 falls inside period J, from J-1 to J: segment J is cut at
                        ' NCTime2 and only the elapsed part, NCTime2-(J-1), of its hazard is
                        ' counted. For NCTime2 2.4 in period 3 that is 0.4 of the period 3 rate.
                        If NCTime2 < J Then
                            bi(J) = NCTime2
                            IPT(J) = IPT(J - 1) + (NCTime2 - (J - 1)) * SHZ(J)
                            ' The rest of period J, from NCTime2 to J, uses the NC hazard for
                            ' period J, weighted by J - NCTime2; for NCTime2 2.4 that is 0.6.
                            If S.NChStart = 1 Then

                                bi(J + 1) = J
                                SHZ(J + 1) = S.NCHazardColVals(J)

                                IPT(J + 1) = IPT(J) + (J - NCTime2) * SHZ(J + 1)
                            Else

                                ' The first post-switch segment is a whole unit starting at
                                ' NCTime2, 2.4 to 3.4 in the example, with NC hazard entry 1; the
                                ' horizon check handles a switch in the final period.
                                Counter = 1
                                bi(J + 1) = NCTime2 + Counter
                                SHZ(J + 1) = S.NCHazardColVals(Counter)
                                IPT(J + 1) = IPT(J) + SHZ(J + 1)

                                If J = IntervalTime Then
                                    bi(J + 1) = IntervalTime
                                    IPT(J + 1) = IPT(J) + (IntervalTime - bi(J)) * SHZ(J + 1)
                                End If
                            End If
                            TrtOn = True
                        End If

                    End If
                Next J

                u3 = DistributionSampling.NextUniform()
                v3 = -Math.Log(u3)

                NCS1 = IntervalTime
                ' The search runs over one more segment than the no-switch case, and bi(J-1)
                ' supplies each segment's start time, since segments no longer begin on whole
                ' periods.
                For J = 1 To IntervalTime + 1
                    If v3 < IPT(J) Then
                        NCS1 = (v3 - IPT(J - 1)) / SHZ(J) + bi(J - 1)
                        Exit For
                    End If
                Next J

            End If

            ' eq1 is the follow-up left between a subject's entry and the end of the study.
            eq1 = S.TotalTime - StudyTime(I).StartTime

            ' Loss wins ties with the event time. Only an event time no later than both the loss
            ' time and eq1 gives Event1Censor0 1. Every other outcome is recorded as censored at
            ' the smaller of the loss time and eq1, or at eq1.
            If EventTime1 <= NCS1 Then
                If EventTime1 <= eq1 Then
                    StudyTime(I).SurvTime = EventTime1
                    StudyTime(I).Event1Censor0 = 0
                Else
                    StudyTime(I).SurvTime = eq1
                    StudyTime(I).Event1Censor0 = 0
                End If
            Else
                If NCS1 <= eq1 Then
                    StudyTime(I).SurvTime = NCS1
                    StudyTime(I).Event1Censor0 = 1
                Else
                    StudyTime(I).SurvTime = eq1
                    StudyTime(I).Event1Censor0 = 0
                End If
            End If

        Next I


    End Sub

    ''' <summary>
    ''' Sets SS.Alpha1 and SS.XaValue from SS.Alpha, the group sizes and the direction in
    ''' Sim.AltHypo; SS.Size1 and SS.Size2 must already be set.
    ''' </summary>
    Public Sub ComputeAlphaStatistic(ByRef SS As SimulationMath.PASSSurv2SimType, ByRef Sim As PowerTypes.PassTSimSeqType)

        Dim Nr As Double
        Dim ZalphOzn As Double

        ' Degrees of freedom are the pooled group sizes less two; 50 and 51 give 99.
        Nr = SS.Size1 + SS.Size2 - 2


        ' AltHypo 1 uses Alpha, 2 uses 1 - Alpha, and any other value splits Alpha in two, so 0.05
        ' becomes 0.025.
        Select Case Sim.AltHypo
            Case 1
                SS.Alpha1 = SS.Alpha
            Case 2
                SS.Alpha1 = 1 - SS.Alpha
            Case Else
                SS.Alpha1 = SS.Alpha / 2
        End Select
        ZalphOzn = ApproximationMath.StudentTQuantile(SS.Alpha1, Nr)
        Select Case Sim.AltHypo
            Case 1, 2
                SS.XaValue = ZalphOzn
            Case Else
                ' For the split case the sign is dropped, so the critical value is compared on the
                ' absolute scale.
                SS.XaValue = Math.Abs(ZalphOzn)
        End Select

    End Sub

    ''' <summary>
    ''' Forms the analysis data set at calendar time ET from group 1 (SurvivalTable) and group 2
    ''' (SurvivalTableNC), records counts, events and total follow-up in SSS, and returns in ZValue
    ''' the weighted log-rank statistic for group 1. Subjects entering after ET are left out;
    ''' subjects still followed at ET are censored there. WeightType picks the weight at each event
    ''' time. Rho and Gamma are used only by weight 10.
    ''' </summary>
    Public Sub ComputeWeightedLogRankSummary(ByVal D As Double, ByVal D2 As Double, ByVal n1 As Integer, ByVal n2 As Integer, ByRef WeightType As Integer, ByRef ET As Double, ByRef Aspr As Double, ByRef SurvivalTable() As PowerTypes.SurvivalType, ByRef SurvivalTableNC() As PowerTypes.SurvivalType, ByRef N1used As Integer, ByRef ZValue As Double, ByRef SSS As PowerTypes.forSurvivalSimSummary, ByRef VPI As Double, ByRef Rho As Double, ByVal Gamma As Double)

        Dim K As Integer
        Dim I As Integer
        Dim NYg As Integer
        Dim L As Integer
        Dim NG1 As Integer

        Dim UBd As Integer
        Dim Y() As Double
        Dim Z() As PowerTypes.Surv2Type
        Dim Zs() As PowerTypes.Surv2Type
        Dim Rsurv() As PowerTypes.SurvSummaryType
        Dim IT2() As Integer
        Dim Y1 As Double
        Dim Y2 As Double
        Dim AtRisk1 As Integer
        Dim AtRisk2 As Integer
        Dim Ea As Double
        Dim d1 As Double
        Dim Vd2 As Double
        Dim NS1 As Integer
        Dim NS2 As Integer
        Dim Vd As Double

        Dim Ra As Boolean
        ReDim Z(n1 + n2)
        ReDim Y(n1 + n2)

        ' K counts group 1 subjects kept, so Z(1..NG1) holds group 1 and group 2 follows from
        ' NG1+1.
        K = 0
        SSS.N1used = 0
        SSS.N2used = 0
        SSS.Events1 = 0
        SSS.Events2 = 0
        SSS.CumTime1 = 0
        SSS.CumTime2 = 0
        For I = 1 To n1

            ' A subject counts if entered at or before ET.
            If SurvivalTable(I).StartTime <= ET Then
                K = K + 1
                Z(K).Group = 1
                ' Only subjects whose follow-up ends strictly before ET keep their recorded
                ' status; for example, entry at 3 with SurvTime 2 and ET 5 ends exactly at ET, so
                ' it is censored with time 2.
                If SurvivalTable(I).StartTime + SurvivalTable(I).SurvTime < ET Then
                    Z(K).Time = SurvivalTable(I).SurvTime
                    Z(K).Event1Censor0 = SurvivalTable(I).Event1Censor0
                    If SurvivalTable(I).Event1Censor0 = 1 Then
                        SSS.Events1 = SSS.Events1 + 1
                    End If
                Else
                    ' Follow-up past ET is cut to the time between entry and ET, and the event, if
                    ' any, is not counted.
                    Z(K).Time = ET - SurvivalTable(I).StartTime
                    Z(K).Event1Censor0 = 0
                End If
                SSS.CumTime1 = SSS.CumTime1 + Z(K).Time
                Y(K) = Z(K).Time
            End If
        Next I

        ' NG1 fixes the boundary between the two groups in Z and Y; the group 2 loop writes after
        ' it.
        NG1 = K
        NYg = 0
        For I = 1 To n2

            If SurvivalTableNC(I).StartTime <= ET Then
                NYg = NYg + 1
                Z(NYg + NG1).Group = 2
                If SurvivalTableNC(I).StartTime + SurvivalTableNC(I).SurvTime < ET Then
                    Z(NYg + NG1).Time = SurvivalTableNC(I).SurvTime
                    Z(NYg + NG1).Event1Censor0 = SurvivalTableNC(I).Event1Censor0
                    If SurvivalTableNC(I).Event1Censor0 = 1 Then
                        SSS.Events2 = SSS.Events2 + 1
                    End If
                Else
                    Z(NYg + NG1).Time = ET - SurvivalTableNC(I).StartTime
                    Z(NYg + NG1).Event1Censor0 = 0
                End If
                SSS.CumTime2 = SSS.CumTime2 + Z(NYg + NG1).Time
                Y(NYg + NG1) = Z(NYg + NG1).Time
            End If
        Next I
        L = NYg

        ' The arrays shrink to the subjects actually kept, so the sort below sees no unused slots.
        ReDim Preserve Z(NG1 + L)
        ReDim Preserve Y(NG1 + L)

        SSS.N1used = NG1
        SSS.N2used = L

        ReDim Zs(NG1 + L)
        ReDim IT2(NG1 + L)
        ReDim Rsurv(NG1 + L)

        ' Y holds the follow-up times; the code below uses IT2(I) as the position in Z of the I-th
        ' record in time order.
        Call GradientSorter.SortIndex(NG1 + L, Y, IT2)

        ' The at-risk counts start at the full group sizes and drop by one for every record
        ' passed, event or censored.
        AtRisk1 = NG1
        AtRisk2 = L
        UBd = 0

        ' Sorted records are collapsed into one Rsurv row per distinct event time. A row stores
        ' the at-risk counts just before that time (Y1, Y2) and the events of each group at it
        ' (d1, d2). Times within 1e-6 of the preceding record count as tied. Times with only
        ' censorings make no row.
        For I = 1 To NG1 + L
            Zs(I).Time = Z(IT2(I)).Time
            Zs(I).Event1Censor0 = Z(IT2(I)).Event1Censor0
            Zs(I).Group = Z(IT2(I)).Group
            ' NS1 and NS2 keep the at-risk counts from before the first record of a tie group;
            ' every row opened within that group uses them.
            If (I = 1) Then
                NS1 = AtRisk1
                NS2 = AtRisk2
                If Zs(I).Event1Censor0 = 1 Then
                    Ra = True
                    UBd = 1
                    Rsurv(UBd).Time = Zs(I).Time
                    Rsurv(UBd).Y1 = NS1
                    Rsurv(UBd).Y2 = NS2

                    If Zs(I).Group = 1 Then
                        AtRisk1 = AtRisk1 - 1
                        Rsurv(UBd).d1 = 1
                    Else
                        AtRisk2 = AtRisk2 - 1
                        Rsurv(UBd).d2 = 1
                    End If

                Else
                    If Zs(I).Group = 1 Then
                        AtRisk1 = AtRisk1 - 1
                    Else
                        AtRisk2 = AtRisk2 - 1
                    End If
                End If

            Else
                If (Math.Abs(Zs(I).Time - Zs(I - 1).Time) < 0.000001) Then
                    ' Ra records whether the current tie group already has a row. With Ra True,
                    ' tied events add to that row; a tied censoring only lowers the at-risk count.
                    Select Case Ra
                        Case True
                            If Zs(I).Group = 1 Then
                                AtRisk1 = AtRisk1 - 1
                                If Zs(I).Event1Censor0 = 1 Then
                                    Rsurv(UBd).d1 = Rsurv(UBd).d1 + 1
                                End If

                            Else
                                AtRisk2 = AtRisk2 - 1
                                If Zs(I).Event1Censor0 = 1 Then
                                    Rsurv(UBd).d2 = Rsurv(UBd).d2 + 1
                                End If

                            End If
                        ' The tie group began with censorings, so the first tied event opens a
                        ' row, and its at-risk counts still include those same-time censorings
                        ' from the NS1/NS2 snapshot.
                        Case Else
                            If Zs(I).Event1Censor0 = 1 Then
                                Ra = True
                                UBd = UBd + 1
                                Rsurv(UBd).Time = Zs(I).Time
                                Rsurv(UBd).Y1 = NS1
                                Rsurv(UBd).Y2 = NS2

                                If Zs(I).Group = 1 Then
                                    AtRisk1 = AtRisk1 - 1
                                    Rsurv(UBd).d1 = Rsurv(UBd).d1 + 1


                                Else
                                    AtRisk2 = AtRisk2 - 1
                                    Rsurv(UBd).d2 = Rsurv(UBd).d2 + 1
                                End If
                            Else
                                If Zs(I).Group = 1 Then
                                    AtRisk1 = AtRisk1 - 1
                                Else
                                    AtRisk2 = AtRisk2 - 1
                                End If
                            End If


                    End Select
                Else
                    ' A new distinct time: take a fresh at-risk snapshot and reset Ra before
                    ' deciding whether a row is needed.
                    NS1 = AtRisk1
                    NS2 = AtRisk2
                    Ra = False
                    If Zs(I).Event1Censor0 = 1 Then
                        Ra = True
                        UBd = UBd + 1
                        Rsurv(UBd).Time = Zs(I).Time
                        Rsurv(UBd).Y1 = NS1
                        Rsurv(UBd).Y2 = NS2

                        If Zs(I).Group = 1 Then

                            AtRisk1 = AtRisk1 - 1
                            Rsurv(UBd).d1 = Rsurv(UBd).d1 + 1
                        Else

                            AtRisk2 = AtRisk2 - 1
                            Rsurv(UBd).d2 = Rsurv(UBd).d2 + 1
                        End If

                    Else

                        If Zs(I).Group = 1 Then
                            AtRisk1 = AtRisk1 - 1
                        Else
                            AtRisk2 = AtRisk2 - 1
                        End If
                    End If


                End If
            End If
        Next I

        ' UBd is the number of distinct event times; with no events it stays 0, the loop below is
        ' skipped and ZValue comes out 0.
        ReDim Preserve Rsurv(UBd)
        Ea = 0
        Vd = 0
        ' The local Y1 and Y2 are running survival products starting at 1, separate from the
        ' per-row fields .Y1 and .Y2.
        Y1 = 1.0#
        Y2 = 1.0


        For I = 1 To UBd
            With Rsurv(I)
                .Y = .Y1 + .Y2
                .d = .d1 + .d2
                ' Y2 multiplies in (1 - d/(Y+1)) before the weight is chosen, so weights 3 and 4
                ' use a value that already includes the current time. With Y 20 and d 2, the
                ' factor is 1 - 2/21 = 0.905.
                Y2 = Y2 * (1 - .d / (.Y + 1))
                ' Weight 0 is the plain log-rank test, 1 is the number at risk as in Gehan's test,
                ' and 2 is its square root as in Tarone–Ware. Weights 5 to 9 are functions of the
                ' survival product Y1. Weight 10 is the Fleming–Harrington form S^Rho(1-S)^Gamma.
                Select Case WeightType
                    Case 0
                        .Weight = 1
                    Case 1
                        .Weight = .Y
                    Case 2
                        .Weight = Math.Sqrt(Math.Abs(.Y))
                    Case 3
                        .Weight = Y2
                    Case 4
                        .Weight = Y2 * .Y / (.Y + 1)
                    Case 5
                        .Weight = Y1
                    Case 6
                        .Weight = Math.Sqrt(Y1) * Math.Sqrt(1 - Y1)
                    Case 7
                        .Weight = Y1 * (1 - Y1)
                    Case 8
                        .Weight = 1 - Y1
                    Case 9
                        .Weight = Math.Sqrt(Y1) * (1 - Y1) * (1 - Y1)
                    Case 10
                        .Weight = Y1 ^ Rho * (1 - Y1) ^ Gamma
                End Select
                ' The Kaplan–Meier product Y1 is updated only after the weight is set, so weights
                ' 5 to 10 use survival from just before the current time; after a row with 2
                ' events among 20, Y1 goes from 1 to 0.9.
                If .Y > 0 Then
                    Y1 = Y1 * (1 - .d / .Y)
                End If
                If .Y > 0 Then
                    ' Group 1's observed minus expected events at this time, weighted: with .Y1
                    ' 10, .Y 20, .d1 2 and .d 2, that is 2 - 10·2/20 = 1.
                    d1 = .Weight * (.d1 - .Y1 * .d / .Y)
                    Ea = Ea + d1
                End If

                If .Y > 0 Then
                    ' Hypergeometric variance with the tie factor (Y-d)/(Y-1). When only one
                    ' subject is at risk, that factor would divide by zero and is dropped. The
                    ' result is still zero there, since .Y1/.Y is then 0 or 1.
                    If .Y > 1 Then
                        Vd2 = .Weight ^ 2 * (.Y1 / .Y) * (1 - .Y1 / .Y) * ((.Y - .d) / (.Y - 1)) * .d
                    Else
                        Vd2 = .Weight ^ 2 * (.Y1 / .Y) * (1 - .Y1 / .Y) * .d
                    End If
                    Vd = Vd + Vd2
                End If
            End With
        Next I

        ' Zero variance, as when no events or a single at-risk subject remain, gives ZValue 0. In
        ' the example row the variance is 0.5·0.5·(18/19)·2 = 0.4737, so Z = 1/0.688 = 1.453;
        ' positive values mean group 1 had more events than expected.
        If Vd > 0 Then
            ZValue = Ea / Math.Sqrt(Vd)
        Else
            ZValue = 0
        End If

    End Sub


End Module
