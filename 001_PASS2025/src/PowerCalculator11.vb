' Loads one column (sel.StepIndex) of the parameter matrix InMat into a LogRank3Type working
' record, then turns that record into event counts and an approximate power. LoadParameters
' branches first on the effect form, taken as sel.Type offset by ConstantHashValue(1), and then on
' ParentSel.SolveFor. It writes a fixed table constant into the row being solved, reads the two
' groups' effect values and, for one-sided tests, sets ParentSel.AltHypo by comparing a reference
' value with a test value. It then splits the sample into groups, reads the error rates and the
' accrual, drop-in, noncompliance and loss rows, and sets the critical value Z0 that ComputePower
' subtracts. SetupMarkov fills a single local MarkovType and passes it to PrepareMarkovTransitions
' and then ComputeMarkovProbabilities. ComputeEvents and ComputePower scale the group sizes by the
' event probabilities PC, PE, PPC and PPE held in sel.
Partial Module PowerCalculator11
    ''' <summary>
    ''' Values run from 0 to 22, and no member has the value 20.
    ''' </summary>
    Private Enum ParameterIndex As Integer
        Baseline = 0
        HazardGroup1 = 1
        HazardGroup2 = 2
        Group1Survival = 3
        Group2Survival = 4
        SampleGroup1 = 5
        Group1Events = 6
        Group2Events = 7
        Group1Weight = 8
        Group2Weight = 9
        AccrualRate = 10
        FollowupRate = 11
        LossRate1 = 12
        LossRate2 = 13
        NoncompRate = 14
        SolveTarget = 15
        DropInRate = 16
        MortalityRate1 = 17
        MortalityRate2 = 18
        ReferenceRate = 19
        SecondaryRate = 21
        AlphaTerm = 22
    End Enum
    Private Enum AllocationMode As Integer
        FixedTotal = 0
        RatioAllocation = 1
        ProportionalAllocation = 2
    End Enum

    ''' <summary>
    ''' Both InMat and ParentSel are passed ByRef and are changed here: one row of InMat's column is
    ''' overwritten with a placeholder, and ParentSel.AltHypo can change. If sel.Type falls outside
    ''' the five handled offsets, no effect values are read and AltHypo keeps its incoming value,
    ''' but sample sizes, rates and Z0 are still loaded.
    ''' </summary>
    Private Sub LoadParameters(ByRef sel As PowerTypes.LogRank3Type, ByRef InMat(,) As Double, ByRef ParentSel As PowerTypes.PASSLogRankType)
        Dim NC As Double
        Dim DI As Integer
        ' Finish and Iter are reset to the same table constant on every load, so each call starts
        ' its search state from scratch.
        sel.Finish = ConstantTable2.ConstantHashValue(0)
        sel.Iter = ConstantTable2.ConstantHashValue(0)
        ' The offsets 0 to 4 select, in order, hazard inputs, median survival inputs (MST),
        ' survival proportions (Surv), mortality proportions (Mort), and a hazard form that also
        ' reads a null ratio HR0.
        Select Case sel.Type - ConstantTable2.ConstantHashValue(1)
            Case 0
                ' Three cases: solving for the group-2 effect row ConstantHashValue(2), solving
                ' for the sample-size row ConstantHashValue(15), or any other target, which this
                ' code treats by overwriting the beta row ConstantHashValue(24).
                Select Case ParentSel.SolveFor
                    Case ConstantTable2.ConstantHashValue(2)
                        ' The group-2 ArrayParts flag is set to ConstantHashValue(0). Elsewhere
                        ' this flag is compared with ConstantHashValue(1) to decide whether X(0)
                        ' is used in place of the scalar field.
                        sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(0)
                        ' The solved-for row is replaced by ConstantKeyValue(11) before it is
                        ' read, so Hazard2 starts from that fixed value and not from user input.
                        InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        sel.Hazard1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Hazard2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        ' The group-2 value has just been replaced, so the one-sided direction
                        ' cannot come from comparing hazards. It comes from SearchLower instead.
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If sel.SearchLower = ConstantTable2.ConstantHashValue(1) Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            Else : ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            End If
                        End If
                    ' When solving for sample size, both effect values are given, so the one-sided
                    ' direction is decided by comparing the reference value with the test value.
                    Case ConstantTable2.ConstantHashValue(15)
                        InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        sel.Hazard1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Hazard2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        ' HR receives the same row-2 value as Hazard2. In this form, row 2 holds
                        ' either a hazard or a ratio, depending on Haz2Type.
                        sel.HR = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        Dim LamRef As Double
                        ' The reference comes from X(0) of the first array part when that part's
                        ' flag equals ConstantHashValue(1); otherwise it comes from the scalar
                        ' Hazard1.
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            LamRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : LamRef = sel.Hazard1
                        End If
                        Dim LamTest As Double
                        ' A Haz2Type of 0 means row 2 is itself a hazard. Any other value treats
                        ' it as a multiplier on the reference: LamRef 0.2 with a row value of 0.5
                        ' gives LamTest 0.1.
                        If sel.Haz2Type = 0 Then
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                LamTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : LamTest = sel.Hazard2
                            End If
                        Else
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                LamTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0)) * LamRef
                            Else : LamTest = sel.Hazard2 * LamRef
                            End If
                        End If
                        ' A larger test hazard sets AltHypo to ConstantHashValue(1), and a smaller
                        ' one sets it to ConstantHashValue(2). Equal hazards match neither test,
                        ' so AltHypo keeps its previous value.
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If LamRef < LamTest Then ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            If LamRef > LamTest Then ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                        End If
                    ' Every other target overwrites the beta row with ConstantKeyValue(11). The
                    ' final block reads that same row into sel.Beta and derives sel.Power from it.
                    Case Else
                        InMat(ConstantTable2.ConstantHashValue(24), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        sel.Hazard1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Hazard2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        Dim LamRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            LamRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : LamRef = sel.Hazard1
                        End If
                        Dim LamTest As Double
                        If sel.Haz2Type = 0 Then
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                LamTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : LamTest = sel.Hazard2
                            End If
                        Else
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                LamTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0)) * LamRef
                            Else : LamTest = sel.Hazard2 * LamRef
                            End If
                        End If
                        ' Same direction rule as the sample-size case, and equal hazards again
                        ' leave AltHypo unchanged.
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If LamRef < LamTest Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            End If
                            If LamRef > LamTest Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            End If
                        End If
                End Select
            ' Median survival form: the rows are read into MST1 and MST2 instead of hazards, with
            ' the same three SolveFor cases.
            Case 1
                Select Case ParentSel.SolveFor
                    Case ConstantTable2.ConstantHashValue(2)
                        sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(0)
                        InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        sel.MST1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.MST2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            ' As in the hazard form, SearchLower picks the direction because the
                            ' group-2 median has just been replaced by a placeholder.
                            If sel.SearchLower = ConstantTable2.ConstantHashValue(1) Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            Else : ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            End If
                        End If
                    Case ConstantTable2.ConstantHashValue(15)
                        InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        sel.MST1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.MST2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        ' HR takes row 2 as well. It is only a ratio when Haz2Type is nonzero.
                        sel.HR = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        Dim XRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            XRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : XRef = sel.MST1
                        End If
                        Dim XTest As Double
                        ' With a nonzero Haz2Type, row 2 is a ratio and the test median is the
                        ' reference divided by it. For example, XRef 12 and a ratio of 2 give
                        ' XTest 6, and a ratio of zero would divide by zero.
                        If sel.Haz2Type = 0 Then
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = sel.MST2
                            End If
                        Else
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = XRef / sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = XRef / sel.MST2
                            End If
                        End If
                        ' The direction is the mirror of the hazard form: a longer test median
                        ' sets ConstantHashValue(2) and a shorter one sets ConstantHashValue(1).
                        ' Ties leave AltHypo unchanged.
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If XRef < XTest Then ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            If XRef > XTest Then ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                        End If
                    ' Power-style target for medians: the beta row receives the placeholder, and
                    ' MST1 and MST2 are read without change.
                    Case Else
                        InMat(ConstantTable2.ConstantHashValue(24), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        sel.MST1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.MST2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        Dim XRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            XRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : XRef = sel.MST1
                        End If
                        Dim XTest As Double
                        If sel.Haz2Type = 0 Then
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = sel.MST2
                            End If
                        Else
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = XRef / sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = XRef / sel.MST2
                            End If
                        End If
                        ' Same reversed direction as the sample-size median case, with ties again
                        ' leaving AltHypo as it was.
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If XRef < XTest Then ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            If XRef > XTest Then ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                        End If
                End Select
            ' Survival-proportion form: the rows are read into Surv1 and Surv2.
            Case 2
                Select Case ParentSel.SolveFor
                    Case ConstantTable2.ConstantHashValue(2)
                        ' The group-2 flag is cleared in the same way as in the hazard and median
                        ' forms when the group-2 row is the target.
                        sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(0)

                        InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        sel.Surv1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Surv2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If sel.SearchLower = ConstantTable2.ConstantHashValue(1) Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            Else : ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            End If
                        End If
                    Case ConstantTable2.ConstantHashValue(15)
                        InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        sel.Surv1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Surv2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        sel.HR = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        Dim XRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            XRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : XRef = sel.Surv1
                        End If
                        Dim XTest As Double
                        ' With a nonzero Haz2Type, the test survival is XRef raised to the ratio,
                        ' computed as Exp(Log(XRef) * ratio). For example, 0.8 with ratio 2 gives
                        ' 0.64. XRef must be positive, because Log of zero is negative infinity
                        ' and Log of a negative number is NaN.
                        If sel.Haz2Type = 0 Then
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = sel.Surv2
                            End If
                        Else
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = System.Math.Exp(System.Math.Log(XRef) * sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0)))
                            Else : XTest = System.Math.Exp(System.Math.Log(XRef) * sel.Surv2)
                            End If
                        End If
                        ' Unlike the hazard and median forms, this comparison has an Else branch.
                        ' Equal survivals therefore set AltHypo to ConstantHashValue(1) instead of
                        ' leaving it unchanged.
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If XRef < XTest Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            Else : ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            End If
                        End If
                    Case Else

                        ' Beta row placeholder for the survival form when the target is neither
                        ' the group-2 row nor the sample size.
                        InMat(ConstantTable2.ConstantHashValue(24), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)

                        sel.Surv1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Surv2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        Dim XRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            XRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : XRef = sel.Surv1
                        End If
                        Dim XTest As Double
                        If sel.Haz2Type = 0 Then
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = sel.Surv2
                            End If
                        Else
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = System.Math.Exp(System.Math.Log(XRef) * sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0)))
                            Else : XTest = System.Math.Exp(System.Math.Log(XRef) * sel.Surv2)
                            End If
                        End If
                        ' The same rule as the sample-size survival case: a higher reference
                        ' survival than test survival, or a tie, gives ConstantHashValue(1).
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If XRef < XTest Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            Else : ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            End If
                        End If
                End Select
            ' Mortality form: the rows are read into Mort1 and Mort2, and in the sample-size case
            ' the row-2 value also goes into MR.
            Case 3
                Select Case ParentSel.SolveFor
                    Case ConstantTable2.ConstantHashValue(2)
                        sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(0)
                        InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        sel.Mort1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Mort2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            ' When solving for Mort2 on a one-sided test, Mort2 also gets a
                            ' starting value on the chosen side. The lower side divides the
                            ' reference by ConstantKeyValue(8). The upper side adds the gap
                            ' between ConstantKeyValue(0) and the reference, divided by
                            ' ConstantKeyValue(8).
                            If sel.SearchLower = ConstantTable2.ConstantHashValue(1) Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                                ' The reference is X(0) of the first array part when its flag
                                ' matches, and Mort1 otherwise, just as in the comparisons further
                                ' on.
                                If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                    sel.Mort2 = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0)) / ConstantTable2.ConstantKeyValue(8)
                                Else : sel.Mort2 = sel.Mort1 / ConstantTable2.ConstantKeyValue(8)
                                End If
                            Else
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                                If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                    sel.Mort2 = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0)) + (ConstantTable2.ConstantKeyValue(0) - sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))) / ConstantTable2.ConstantKeyValue(8)
                                Else : sel.Mort2 = sel.Mort1 + (ConstantTable2.ConstantKeyValue(0) - sel.Mort1) / ConstantTable2.ConstantKeyValue(8)
                                End If
                            End If
                        End If
                    Case ConstantTable2.ConstantHashValue(15)
                        InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        sel.Mort1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Mort2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        ' MR receives row 2, which is a multiplier on the reference when Haz2Type
                        ' is nonzero.
                        sel.MR = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        Dim XRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            XRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : XRef = sel.Mort1
                        End If
                        Dim XTest As Double
                        If sel.Haz2Type = 0 Then
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = sel.Mort2
                            End If
                        Else
                            ' The test mortality is the reference times the ratio: XRef 0.3 with
                            ' ratio 0.5 gives 0.15.
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = XRef * sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = XRef * sel.Mort2
                            End If
                        End If
                        ' A larger test mortality sets ConstantHashValue(1), as in the hazard
                        ' form. A tie falls into Else and sets ConstantHashValue(2).
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If XRef < XTest Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            Else : ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            End If
                        End If
                    Case Else
                        InMat(ConstantTable2.ConstantHashValue(24), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        sel.Mort1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.Mort2 = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        Dim XRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            XRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : XRef = sel.Mort1
                        End If
                        Dim XTest As Double
                        If sel.Haz2Type = 0 Then
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = sel.Mort2
                            End If
                        Else
                            If sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                                XTest = XRef * sel.ArrayParts(ConstantTable2.ConstantHashValue(2)).X(ConstantTable2.ConstantHashValue(0))
                            Else : XTest = XRef * sel.Mort2
                            End If
                        End If
                        ' Same rule as the sample-size mortality case, including the tie that sets
                        ' ConstantHashValue(2).
                        If ParentSel.Sides = ConstantTable2.ConstantHashValue(1) Then
                            If XRef < XTest Then
                                ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                            Else : ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                            End If
                        End If
                End Select
            ' Hazard-ratio form with a null ratio. It has no branch for solving the group-2 row,
            ' so that target takes the Case Else path together with power.
            Case 4
                Select Case ParentSel.SolveFor
                    Case ConstantTable2.ConstantHashValue(15)
                        ' As in the other forms, the N row is overwritten here and read back into
                        ' sel.N further down.
                        InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex) = ConstantTable2.ConstantKeyValue(10)
                        sel.Hazard1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.HR = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        ' HR0 is read from row ConstantHashValue(18) and serves only to set the
                        ' direction.
                        sel.HR0 = InMat(ConstantTable2.ConstantHashValue(18), sel.StepIndex)
                        Dim XRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            XRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : XRef = sel.Hazard1
                        End If
                        ' Hazard2 is derived rather than read: a reference of 0.1 and HR of 0.7
                        ' give 0.07.
                        sel.Hazard2 = XRef * sel.HR
                        ' This direction is set whatever ParentSel.Sides holds. An HR0 above HR
                        ' gives ConstantHashValue(2), and anything else, including a tie, gives
                        ' ConstantHashValue(1).
                        If sel.HR0 > sel.HR Then
                            ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                        Else
                            ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                        End If
                    Case Else
                        ' The beta row placeholder is written here, as in the other forms' Case
                        ' Else branches.
                        InMat(ConstantTable2.ConstantHashValue(24), sel.StepIndex) = ConstantTable2.ConstantKeyValue(11)
                        sel.Hazard1 = InMat(ConstantTable2.ConstantHashValue(1), sel.StepIndex)
                        sel.HR = InMat(ConstantTable2.ConstantHashValue(2), sel.StepIndex)
                        sel.HR0 = InMat(ConstantTable2.ConstantHashValue(18), sel.StepIndex)
                        Dim XRef As Double
                        If sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).ColFlag = ConstantTable2.ConstantHashValue(1) Then
                            XRef = sel.ArrayParts(ConstantTable2.ConstantHashValue(1)).X(ConstantTable2.ConstantHashValue(0))
                        Else : XRef = sel.Hazard1
                        End If
                        ' Same derivation as the sample-size case: Hazard2 is the reference times
                        ' HR.
                        sel.Hazard2 = XRef * sel.HR
                        ' Same HR0-versus-HR direction rule, again applied without checking Sides.
                        If sel.HR0 > sel.HR Then
                            ParentSel.AltHypo = ConstantTable2.ConstantHashValue(2)
                        Else : ParentSel.AltHypo = ConstantTable2.ConstantHashValue(1)
                        End If
                End Select
        End Select
        ' When solving for sample size, the total N is the value written into row
        ' ConstantHashValue(15) above. It is then split into groups according to sel.UseR.
        If ParentSel.SolveFor = ConstantTable2.ConstantHashValue(15) Then
            sel.N = InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex)
            ' N1 is always rounded up with Ceiling and N2 takes the remainder, so N1 + N2 equals N
            ' exactly: N 101 with Prop1 0.5 gives N1 51 and N2 50. A UseR value other than 0, 1 or
            ' 2 leaves N1, N2, Prop1 and Prop2 untouched.
            Select Case sel.UseR
                Case 1
                    Dim R As Double
                    ' Row ConstantHashValue(8) supplies a ratio R. The first group's share is
                    ' ConstantKeyValue(0) / (ConstantKeyValue(0) + R).
                    R = InMat(ConstantTable2.ConstantHashValue(8), sel.StepIndex)
                    sel.Prop1 = ConstantTable2.ConstantKeyValue(0) / (ConstantTable2.ConstantKeyValue(0) + R)
                    sel.Prop2 = ConstantTable2.ConstantKeyValue(0) - sel.Prop1
                    sel.N1 = System.Math.Ceiling(sel.N * sel.Prop1)
                    sel.N2 = sel.N - sel.N1
                Case 2
                    ' Here row ConstantHashValue(8) supplies a share that is scaled down by
                    ' ConstantKeyValue(10).
                    sel.Prop1 = InMat(ConstantTable2.ConstantHashValue(8), sel.StepIndex) / ConstantTable2.ConstantKeyValue(10)
                    sel.Prop2 = ConstantTable2.ConstantKeyValue(0) - sel.Prop1
                    sel.N1 = System.Math.Ceiling(sel.N * sel.Prop1)
                    sel.N2 = sel.N - sel.N1
                Case 0
                    ' The first group's share is fixed at ConstantKeyValue(11), and row
                    ' ConstantHashValue(8) in InMat is overwritten with ConstantKeyValue(0).
                    sel.Prop1 = ConstantTable2.ConstantKeyValue(11)
                    InMat(ConstantTable2.ConstantHashValue(8), sel.StepIndex) = ConstantTable2.ConstantKeyValue(0)
                    sel.Prop2 = ConstantTable2.ConstantKeyValue(0) - sel.Prop1
                    sel.N1 = System.Math.Ceiling(sel.N * sel.Prop1)
                    sel.N2 = sel.N - sel.N1
            End Select
        Else
            ' In every other solve mode, group sizes come from the rows and N is their sum. Each
            ' case divides by N only when N exceeds ConstantKeyValue(5); otherwise both shares are
            ' set to ConstantKeyValue(5).
            Select Case ParentSel.AllocSFP
                Case 0
                    ' Both groups get the row-15 value, so N is twice that value and Prop1 = N1 /
                    ' N works out to one half.
                    sel.N1 = InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex)
                    sel.N2 = InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex)
                    sel.N = sel.N1 + sel.N2
                    If sel.N > ConstantTable2.ConstantKeyValue(5) Then
                        sel.Prop1 = sel.N1 / sel.N
                        sel.Prop2 = ConstantTable2.ConstantKeyValue(0) - sel.Prop1
                    Else
                        sel.Prop1 = ConstantTable2.ConstantKeyValue(5)
                        sel.Prop2 = ConstantTable2.ConstantKeyValue(5)
                    End If
                Case 1
                    ' Group sizes are read directly from two rows. For example, 100 and 50 give N
                    ' 150 and Prop1 of about 0.667.
                    sel.N1 = InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex)
                    sel.N2 = InMat(ConstantTable2.ConstantHashValue(8), sel.StepIndex)
                    sel.N = sel.N1 + sel.N2
                    If sel.N > ConstantTable2.ConstantKeyValue(5) Then
                        sel.Prop1 = sel.N1 / sel.N
                        sel.Prop2 = ConstantTable2.ConstantKeyValue(0) - sel.Prop1
                    Else
                        sel.Prop1 = ConstantTable2.ConstantKeyValue(5)
                        sel.Prop2 = ConstantTable2.ConstantKeyValue(5)
                    End If
                Case 2
                    sel.N1 = InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex)
                    Dim R As Double
                    R = InMat(ConstantTable2.ConstantHashValue(8), sel.StepIndex)
                    ' N2 is N1 times the ratio, rounded up. For example, N1 100 and R 1.5 give N2
                    ' 150, N 250 and Prop1 0.4.
                    sel.N2 = System.Math.Ceiling(sel.N1 * R)
                    sel.N = sel.N1 + sel.N2
                    If sel.N > ConstantTable2.ConstantKeyValue(5) Then
                        sel.Prop1 = sel.N1 / sel.N
                        sel.Prop2 = ConstantTable2.ConstantKeyValue(0) - sel.Prop1
                    Else
                        sel.Prop1 = ConstantTable2.ConstantKeyValue(5)
                        sel.Prop2 = ConstantTable2.ConstantKeyValue(5)
                    End If
                Case Else
                    sel.N = InMat(ConstantTable2.ConstantHashValue(15), sel.StepIndex)
                    NC = InMat(ConstantTable2.ConstantHashValue(8), sel.StepIndex)
                    ' Row 8 is read as a share of N scaled by ConstantKeyValue(10). N1 is rounded
                    ' up and N2 takes the remainder, so the next line leaves N unchanged.
                    sel.N1 = System.Math.Ceiling(NC * sel.N / ConstantTable2.ConstantKeyValue(10))
                    sel.N2 = sel.N - sel.N1
                    sel.N = sel.N1 + sel.N2
                    If sel.N > ConstantTable2.ConstantKeyValue(5) Then
                        sel.Prop1 = sel.N1 / sel.N
                        sel.Prop2 = ConstantTable2.ConstantKeyValue(0) - sel.Prop1
                    Else
                        sel.Prop1 = ConstantTable2.ConstantKeyValue(5)
                        sel.Prop2 = ConstantTable2.ConstantKeyValue(5)
                    End If
            End Select
        End If
        ' Alpha and beta are read after the branches above, so in the power path sel.Beta picks up
        ' the placeholder just written into row ConstantHashValue(24).
        sel.Alpha = InMat(ConstantTable2.ConstantHashValue(6), sel.StepIndex)
        sel.Beta = InMat(ConstantTable2.ConstantHashValue(24), sel.StepIndex)
        sel.Power = ConstantTable2.ConstantKeyValue(0) - sel.Beta
        ' The rate rows are read unchanged from the same column. Their use lies outside this
        ' module.
        sel.Accrual = InMat(ConstantTable2.ConstantHashValue(25), sel.StepIndex)
        sel.DropIn = InMat(ConstantTable2.ConstantHashValue(4), sel.StepIndex)
        sel.NonComp = InMat(ConstantTable2.ConstantHashValue(3), sel.StepIndex)
        sel.Loss1 = InMat(ConstantTable2.ConstantHashValue(31), sel.StepIndex)
        sel.Loss2 = InMat(ConstantTable2.ConstantHashValue(48), sel.StepIndex)
        ' Z0 is the critical value. One AltHypo value uses the Alpha quantile, the other uses the
        ' quantile of ConstantKeyValue(0) minus Alpha, and any other value splits Alpha by
        ' ConstantKeyValue(8). AltHypo must therefore be settled by the branches above before this
        ' point.
        DI = ParentSel.AltHypo
        If DI = ConstantTable2.ConstantHashValue(1) Then
            sel.Z0 = ApproximationMath.StandardNormalQuantile(sel.Alpha)
        ElseIf DI = ConstantTable2.ConstantHashValue(2) Then
            sel.Z0 = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - sel.Alpha)
        Else
            sel.Z0 = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - sel.Alpha / ConstantTable2.ConstantKeyValue(8))
        End If
        ' Old1 and Old2 start each load from ConstantKeyValue(9), the same constant ComputePower
        ' gives PowerTrial before computing it.
        sel.Old1 = ConstantTable2.ConstantKeyValue(9)
        sel.Old2 = ConstantTable2.ConstantKeyValue(9)

    End Sub

    ''' <summary>
    ''' Builds a one-element MarkovType descriptor from sel and runs PrepareMarkovTransitions and
    ''' then ComputeMarkovProbabilities on that same element. The array is local and is gone when
    ''' the sub returns, so only changes made through the ByRef sel outlast the call.
    ''' </summary>
    Private Sub SetupMarkov(ByRef sel As PowerTypes.LogRank3Type)

        ' The upper bound is ConstantHashValue(1) - 1, and only the element at
        ' ConstantHashValue(0) is filled and used.
        Dim Markov(ConstantTable2.ConstantHashValue(1) - 1) As PowerTypes.MarkovType
        Markov(ConstantTable2.ConstantHashValue(0)).WtFlag = sel.WtFlag
        Markov(ConstantTable2.ConstantHashValue(0)).NumStates = ConstantTable2.ConstantHashValue(7)
        Markov(ConstantTable2.ConstantHashValue(0)).NumGroups = ConstantTable2.ConstantHashValue(2)
        ' The time count is the follow-up count plus the accrual count, so both periods are
        ' covered by one sequence of time points.
        Markov(ConstantTable2.ConstantHashValue(0)).NumTimes = sel.NumFollowup + sel.NumAccrual
        Markov(ConstantTable2.ConstantHashValue(0)).NumIntervals = sel.NumIntervals
        ' Both calls receive the same element, with transitions prepared before probabilities are
        ' computed.
        PrepareMarkovTransitions(sel, Markov(ConstantTable2.ConstantHashValue(0)))
        ComputeMarkovProbabilities(sel, Markov(ConstantTable2.ConstantHashValue(0)))

    End Sub

    ''' <summary>
    ''' Each group's event count is its event probability times its size: PC 0.3 and N1 100 give
    ''' Events1 30. A second set from PPC and PPE fills Events10, Events20 and Events0. N is first
    ''' reset to N1 + N2, so it stays consistent with any rounding done earlier.
    ''' </summary>
    Private Sub ComputeEvents(ByRef sel As PowerTypes.LogRank3Type)

        sel.N = sel.N1 + sel.N2
        sel.Events1 = sel.PC * sel.N1
        sel.Events2 = sel.PE * sel.N2
        sel.Events = sel.Events1 + sel.Events2
        sel.Events10 = sel.PPC * sel.N1
        sel.Events20 = sel.PPE * sel.N2
        sel.Events0 = sel.Events10 + sel.Events20

    End Sub

    ''' <summary>
    ''' Power is the normal CDF of SumRhoGamma / Sqrt(|SumRhoNeta|) * Sqrt(|Events|) - Z0. For
    ''' example, SumRhoGamma 0.5, SumRhoNeta 1 and Events 100 give 5 - Z0. When P2 falls below
    ''' ConstantKeyValue(5), PowerTrial keeps its starting value and BetaTrial is not updated.
    ''' </summary>
    Private Sub ComputePower(ByRef sel As PowerTypes.LogRank3Type, ByRef ParentSel As PowerTypes.PASSLogRankType)

        Dim P2 As Double
        Dim Z As Double = ConstantTable2.ConstantKeyValue(9)

        sel.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        ' Abs keeps the square root real even if the accumulated sum is negative.
        P2 = Math.Sqrt(Math.Abs(sel.SumRhoNeta))
        ' The event counts are rebuilt from PPC and PPE, not PC and PE, which overwrites the
        ' Events1, Events2 and Events values that ComputeEvents stored.
        sel.Events1 = sel.N1 * sel.PPC
        sel.Events2 = sel.N2 * sel.PPE
        sel.Events = sel.Events1 + sel.Events2
        If P2 >= ConstantTable2.ConstantKeyValue(5) Then
            ' Z0 from LoadParameters is subtracted here, so LoadParameters must have run for the
            ' current step before this sub is called.
            Z = sel.SumRhoGamma / P2 * Math.Sqrt(Math.Abs(sel.Events)) - sel.Z0
            sel.PowerTrial = ApproximationMath.StandardNormalCdf(Z)
            sel.BetaTrial = ConstantTable2.ConstantKeyValue(0) - sel.PowerTrial
        End If

    End Sub
End Module
