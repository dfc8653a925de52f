''' <summary>
''' Fills a RiskInputs record from one record of a two-dimensional table, works out the group sizes,
''' then estimates the power of a two-group comparison from that record. PasteCompute_Segment reads
''' each field from NoSeg_Temp and sets N1, N2 and N according to the allocation mode taken from
''' Comp_Col. ComputePower reads the fields that PasteCompute_Segment filled, so its result reflects
''' a row only after that row has been loaded. The record and the input set are passed ByRef, and
''' the module keeps no state of its own. OrderLabels and StateFieldIndex are separate helpers for
''' ordering labels and naming field positions.
''' </summary>
Module SectionEvaluator

    Private Sub PasteCompute_Segment(ByRef NumVars As Integer, ByRef Response As Integer, ByRef Row As Integer, ByRef Data As PassStructures.RiskInputs, ByRef NoSeg_Temp(,) As Double, ByRef Comp_Col As Integer)
        '     This subroutine computes the data set given the parameters.

        Data.Allocation = Comp_Col
        ' In NoSeg_Temp the first index selects the field, at the position ConstantHashValue gives
        ' for it, and the second index selects the record Row.
        Data.M = NoSeg_Temp(ConstantTable2.ConstantHashValue(7), Row)
        Data.NullRatio = NoSeg_Temp(ConstantTable2.ConstantHashValue(1), Row)
        Data.R1 = NoSeg_Temp(ConstantTable2.ConstantHashValue(2), Row)
        Data.aska = NoSeg_Temp(ConstantTable2.ConstantHashValue(12), Row)
        Data.askb = NoSeg_Temp(ConstantTable2.ConstantHashValue(4), Row)
        Data.askc = NoSeg_Temp(ConstantTable2.ConstantHashValue(25), Row)
        Data.Alpha = NoSeg_Temp(ConstantTable2.ConstantHashValue(15), Row)
        Data.CalculatedPower = NoSeg_Temp(ConstantTable2.ConstantHashValue(8), Row)
        ' CalculatedPower and askf read the same cell, so they start out equal.
        Data.askf = NoSeg_Temp(ConstantTable2.ConstantHashValue(8), Row)

        ' Values outside the listed cases leave N, N1 and N2 as they already were in Data.
        Select Case Data.Allocation
            ' In this mode both group sizes come straight from the table. Each is rounded and
            ' raised to at least ConstantKeyValue(0) before N is taken as their sum.
            Case 1, 11, 12
                Data.N1 = NumericHelpers.RoundHalfAway(NoSeg_Temp(ConstantTable2.ConstantHashValue(6), Row))
                If Data.N1 < ConstantTable2.ConstantKeyValue(0) Then Data.N1 = ConstantTable2.ConstantKeyValue(0)
                Data.N2 = NumericHelpers.RoundHalfAway(NoSeg_Temp(ConstantTable2.ConstantHashValue(24), Row))
                If Data.N2 < ConstantTable2.ConstantKeyValue(0) Then Data.N2 = ConstantTable2.ConstantKeyValue(0)
                Data.N = Data.N1 + Data.N2
            Case 0, 2, 10, 13
                Data.N1 = NumericHelpers.RoundHalfAway(NoSeg_Temp(ConstantTable2.ConstantHashValue(6), Row))
                If Data.N1 < ConstantTable2.ConstantKeyValue(0) Then Data.N1 = ConstantTable2.ConstantKeyValue(0)
                ' The field ConstantHashValue(24) that holds N2 in the previous mode holds a ratio
                ' here.
                Data.EnteredRatio = NoSeg_Temp(ConstantTable2.ConstantHashValue(24), Row)
                Select Case Data.N1
                    ' When the rounded N1 equals ConstantKeyValue(5), the ratio is not used: N2
                    ' and AchievedRatio are set to that same value.
                    Case ConstantTable2.ConstantKeyValue(5)
                        Data.N1 = ConstantTable2.ConstantKeyValue(5)
                        Data.N2 = ConstantTable2.ConstantKeyValue(5)
                        Data.AchievedRatio = ConstantTable2.ConstantKeyValue(5)
                    Case Else
                        ' Example: N1 = 30 and EnteredRatio = 0.7 give N2 = 21 and AchievedRatio = 0.7. AchievedRatio is
                        ' recomputed from the rounded N2, so it reports the ratio actually used.
                        Data.N2 = Math.Abs(NumericHelpers.RoundHalfAway(Data.N1 * Data.EnteredRatio))
                        ' Because of Math.Abs above, a negative EnteredRatio gives the same N2 as
                        ' its magnitude. This line then applies the lower bound that N1 also gets.
                        If Data.N2 < ConstantTable2.ConstantKeyValue(0) Then Data.N2 = ConstantTable2.ConstantKeyValue(0)
                        Data.AchievedRatio = Data.N2 / Data.N1
                End Select
                Data.N = Data.N1 + Data.N2
            ' Here the total N is given, rounded, and EnteredPercentN1 sets N1's share of it on the scale
            ' ConstantKeyValue(10).
            Case 3, 14
                ' Unlike N1 in the other modes, N is rounded here but gets no lower bound. The
                ' three special values of N handled below each set the groups directly.
                Data.N = NumericHelpers.RoundHalfAway(NoSeg_Temp(ConstantTable2.ConstantHashValue(6), Row))
                Data.EnteredPercentN1 = NoSeg_Temp(ConstantTable2.ConstantHashValue(24), Row)
                Select Case Data.N
                    Case ConstantTable2.ConstantKeyValue(5)
                        Data.N1 = ConstantTable2.ConstantKeyValue(5)
                        Data.N2 = ConstantTable2.ConstantKeyValue(5)
                        Data.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                        ' These fixed cases must exit here, because falling through would
                        ' overwrite AchievedPercentN1 below and divide by this N.
                        Exit Sub
                    Case ConstantTable2.ConstantKeyValue(0)
                        ' With N equal to ConstantKeyValue(0), one group takes that count: N1 when
                        ' EnteredPercentN1 is at least ConstantKeyValue(6), otherwise N2.
                        ' AchievedPercentN1 is set to match.
                        If Data.EnteredPercentN1 >= ConstantTable2.ConstantKeyValue(6) Then
                            Data.N1 = ConstantTable2.ConstantKeyValue(0)
                            Data.N2 = ConstantTable2.ConstantKeyValue(5)
                            Data.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(10)
                        Else
                            Data.N1 = ConstantTable2.ConstantKeyValue(5)
                            Data.N2 = ConstantTable2.ConstantKeyValue(0)
                            Data.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(5)
                        End If
                        Exit Sub
                    ' Here N splits into two equal groups of ConstantKeyValue(0), whatever
                    ' EnteredPercentN1 is.
                    Case ConstantTable2.ConstantKeyValue(8)
                        Data.N1 = ConstantTable2.ConstantKeyValue(0)
                        Data.N2 = ConstantTable2.ConstantKeyValue(0)
                        Data.AchievedPercentN1 = ConstantTable2.ConstantKeyValue(6)
                        Exit Sub
                    Case Else
                        ' N2 takes the rest of N, so N1 + N2 equals N whenever N1 does not
                        ' exceed N.
                        Data.N1 = Math.Abs(NumericHelpers.RoundHalfAway(NumericHelpers.RoundHalfAway(Data.N * Data.EnteredPercentN1 / ConstantTable2.ConstantKeyValue(10))))
                        If Data.N1 < ConstantTable2.ConstantKeyValue(0) Then Data.N1 = ConstantTable2.ConstantKeyValue(0)
                        Data.N2 = Math.Abs(Data.N - Data.N1)
                End Select
                ' AchievedPercentN1 is recomputed from the rounded N1, so it can differ slightly from EnteredPercentN1.
                Data.AchievedPercentN1 = Data.N1 / Data.N * ConstantTable2.ConstantKeyValue(10)
        End Select
    End Sub

    ''' <summary>
    ''' Power of the two-group comparison for the loaded record. The result goes to Data.CalculatedPower.
    ''' </summary>
    Private Sub ComputePower(ByRef Data As PassStructures.RiskInputs, ByRef Inputs As PassStructures.BinaryInputSet)
        ' This is the default result. Every failed check below leaves it in place, and it replaces
        ' the value the loader read into CalculatedPower.
        Data.CalculatedPower = ConstantTable2.ConstantKeyValue(9)
        ' The checks are nested, so every input is tested before any variance term is built. A
        ' failure at any level ends the method with the default result.
        If Data.NullRatio > ConstantTable2.ConstantKeyValue(5) Then
            If Data.R1 > ConstantTable2.ConstantKeyValue(5) Then
                If Data.Alpha <> ConstantTable2.ConstantKeyValue(9) AndAlso Data.N1 > ConstantTable2.ConstantKeyValue(5) AndAlso Data.N2 > ConstantTable2.ConstantKeyValue(5) AndAlso Data.M >= ConstantTable2.ConstantKeyValue(8) AndAlso Data.aska > ConstantTable2.ConstantKeyValue(5) Then
                    Dim orderError As Integer
                    ' And evaluates both sides here. orderError is 0 only when askb exceeds
                    ' ConstantKeyValue(5) and the flag, which is 1 unless aska >= askb, equals
                    ' ConstantHashValue(0).
                    If Data.askb > ConstantTable2.ConstantKeyValue(5) And If(Not (Data.aska >= Data.askb), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
                        orderError = 0
                    Else
                        orderError = 1
                    End If
                    If orderError = 0 AndAlso Data.askc > ConstantTable2.ConstantKeyValue(5) Then
                        ' The variance adds four terms. term3 and term4 both scale by (M -
                        ' ConstantKeyValue(0)) / M², and term4 repeats term3 with askb in place of
                        ' askc, times NullRatio squared. term2 likewise weights its squared-form
                        ' term by NullRatio squared, and the sum is multiplied by
                        ' ConstantKeyValue(8).
                        Dim difference As Double = Data.aska - Data.askb
                        Dim term1 As Double = Math.Pow(Data.R1 * Data.aska - Data.askc + Data.askc / Data.M, ConstantTable2.ConstantKeyValue(8))
                        Dim term2 As Double = Data.NullRatio * Data.NullRatio * Math.Pow(difference + Data.askb / Data.M, ConstantTable2.ConstantKeyValue(8))
                        Dim term3 As Double = Data.askc * Data.askc * (Data.M - ConstantTable2.ConstantKeyValue(0)) / (Data.M * Data.M)
                        Dim term4 As Double = Data.NullRatio * Data.NullRatio * Data.askb * Data.askb * (Data.M - ConstantTable2.ConstantKeyValue(0)) / (Data.M * Data.M)
                        Dim variance As Double = ConstantTable2.ConstantKeyValue(8) * (term1 + term2 + term3 + term4)
                        ' Taking Math.Abs before Math.Sqrt means a negative variance is used by
                        ' its magnitude. Without it, Sqrt would return NaN, and the comparison
                        ' would always fail.
                        If Math.Sqrt(Math.Abs(variance)) > ConstantTable2.ConstantKeyValue(5) Then
                            ' zValue is the effect (R1 - NullRatio) times aska, divided by the standard
                            ' error sqrt(variance / N1).
                            Dim zValue As Double = (Data.R1 - Data.NullRatio) * Data.aska / Math.Sqrt(Math.Abs(variance / Data.N1))
                            ' Sides, offset by ConstantHashValue(1), selects the test side. Any
                            ' other value leaves CalculatedPower at the default.
                            Select Case Inputs.Sides - ConstantTable2.ConstantHashValue(1)
                                Case 0
                                    ' The one-sided critical value is the quantile at
                                    ' ConstantKeyValue(0) - Alpha. Power is ConstantKeyValue(0)
                                    ' minus the normal CDF at that value less zValue.
                                    Dim zAlpha As Double = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Data.Alpha)
                                    Data.CalculatedPower = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zAlpha - zValue)
                                Case 1
                                    ' This is the mirror side: power is the CDF taken directly at
                                    ' quantile(Alpha) - zValue, with no complement.
                                    Data.CalculatedPower = ApproximationMath.StandardNormalCdf(ApproximationMath.StandardNormalQuantile(Data.Alpha) - zValue)
                                Case 2
                                    ' Alpha is split by ConstantKeyValue(8) between the lower and
                                    ' upper critical values, and the power adds the probabilities
                                    ' of both tails.
                                    Dim zLower As Double = ApproximationMath.StandardNormalQuantile(Data.Alpha / ConstantTable2.ConstantKeyValue(8))
                                    Dim zUpper As Double = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - Data.Alpha / ConstantTable2.ConstantKeyValue(8))
                                    Dim lowerTail As Double = ApproximationMath.StandardNormalCdf(zLower - zValue)
                                    Dim upperTail As Double = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(zUpper - zValue)
                                    Data.CalculatedPower = lowerTail + upperTail
                            End Select
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds a new array in which position h holds Labels(Order(h)). ByRef Ordered is replaced, so
    ''' any array the caller passed in is left unchanged. Order needs an entry for every h in the
    ''' loop, and each entry must be a valid Labels index, or an IndexOutOfRangeException is raised.
    ''' Duplicate entries copy the same label more than once.
    ''' </summary>
    Private Sub OrderLabels(ByVal Count As Integer, ByVal Labels() As String, ByVal Order() As Integer, ByRef Ordered() As String)
        Dim h As Integer
        Ordered = New String(Count + ConstantTable2.ConstantHashValue(1) - 1) {}
        For h = ConstantTable2.ConstantHashValue(0) To Count Step ConstantTable2.ConstantHashValue(1)
            Ordered(h) = Labels(Order(h))
        Next
    End Sub

    ''' <summary>
    ''' Gives fourteen named state fields consecutive integer positions from 0 to 13, in the order
    ''' listed.
    ''' </summary>
    Private Enum StateFieldIndex As Integer
        Allocation = 0
        Index = 1
        R1 = 2
        Section = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Hold = 8
        Tail = 9
        Gamma = 10
        Span = 11
        Depth = 12
        R = 13
    End Enum

End Module
