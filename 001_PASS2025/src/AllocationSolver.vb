' Fills an AllocationResults record from one column of a Header table and turns it into a
' power-style probability. DoPower reads column i and sets the reference value, the comparison
' values and their differences, alpha, the target and the group sizes. It derives whichever of
' value or difference was not given, and it combines or splits the group sizes according to the
' allocation code. DoBeta reads the fields DoPower fills, plus Sigma, and the test type from a
' CrossoverInputSet, then writes a normal-approximation result into CV.Result. A field equal to
' ConstantKeyValue(9) acts as a missing marker in both routines.
Imports PASS_2025.ConstantTable2
Imports PASS_2025.NumericHelpers
Imports PASS_2025.ApproximationMath
Imports PASS_2025.PassStructures

Module AllocationSolver

    Private Enum Slot As Integer
        Zero = 0
        One = 1
        Two = 2
        Three = 3
        M = 4
        Alpha = 5
        Power = 6
        N1 = 7
        Eight = 8
        Twelve = 12
        R = 13
        Eleven = 11
        D0 = 15
        D1 = 14
    End Enum

    ''' <summary>
    ''' All outputs go into CV, which is passed ByRef so the caller sees them. CV.Method must
    ''' already be set, because it decides how the two comparison rows are read.
    ''' </summary>
    Private Sub DoPower(ByRef i As Integer, ByRef CV As AllocationResults, ByRef Header(,) As Double, ByRef Allocation As Integer)
        CV.Allocation = Allocation
        CV.M = Header(ConstantHashValue(7), i)
        CV.ValueRef = Header(ConstantHashValue(12), i)

        ' A reference equal to the missing marker ends the routine here. Result is set to
        ' ConstantKeyValue(5), and the values, alpha and sizes are left unread.
        If CV.ValueRef = ConstantKeyValue(9) Then
            CV.Result = ConstantKeyValue(5)
            Exit Sub
        End If

        ' With Method 0 the rows hold absolute values and the differences are derived from them.
        ' In the other case the rows hold differences and the values are derived. With ValueRef
        ' 10, a Value0 of 12 gives D0 = 2, and a D0 of 2 gives Value0 = 12. Any other Method
        ' leaves all four fields unchanged.
        Select Case CV.Method
            Case 0
                CV.Value0 = Header(ConstantHashValue(1), i)
                CV.Value1 = Header(ConstantHashValue(2), i)
                CV.D0 = CV.Value0 - CV.ValueRef
                CV.D1 = CV.Value1 - CV.ValueRef
            Case ConstantHashValue(1)
                CV.D0 = Header(ConstantHashValue(1), i)
                CV.Value0 = CV.ValueRef + CV.D0
                CV.D1 = Header(ConstantHashValue(2), i)
                CV.Value1 = CV.ValueRef + CV.D1
        End Select

        CV.Alpha = Header(ConstantHashValue(15), i)
        CV.Result = Header(ConstantHashValue(8), i)
        CV.Target = Header(ConstantHashValue(8), i)

        ' The allocation code decides how the size row and the row at ConstantHashValue(24) are
        ' read. Codes not listed leave the sizes untouched.
        Select Case CV.Allocation
            ' Both rows are group sizes here. Each one is rounded and clamped from below at
            ' ConstantKeyValue(0), then the two are summed into N.
            Case 1, 11, 12
                CV.N1 = RoundHalfAway(Header(ConstantHashValue(6), i))
                If CV.N1 < ConstantKeyValue(0) Then CV.N1 = ConstantKeyValue(0)
                CV.N2 = RoundHalfAway(Header(ConstantHashValue(24), i))
                If CV.N2 < ConstantKeyValue(0) Then CV.N2 = ConstantKeyValue(0)
                CV.N = CV.N1 + CV.N2
                Exit Sub
            ' The second row is a requested ratio here. N2 is rounded from N1 * Ratio, so RatioOut
            ' holds the ratio actually achieved. For example, with N1 = 10 and Ratio 0.53, a
            ' rounded N2 of 5 reports 0.5.
            Case 0, 2, 10, 13
                CV.N1 = RoundHalfAway(Header(ConstantHashValue(6), i))
                If CV.N1 < ConstantKeyValue(0) Then CV.N1 = ConstantKeyValue(0)
                CV.Ratio = Header(ConstantHashValue(24), i)

                Select Case CV.N1
                    ' When N1 equals ConstantKeyValue(5), both sizes and the ratio are set to that
                    ' value instead of dividing by it.
                    Case ConstantKeyValue(5)
                        CV.N1 = ConstantKeyValue(5)
                        CV.N2 = ConstantKeyValue(5)
                        CV.RatioOut = ConstantKeyValue(5)
                    Case ConstantKeyValue(0)
                        CV.N2 = Math.Abs(RoundHalfAway(CV.N1 * CV.Ratio))
                        If CV.N2 < ConstantKeyValue(0) Then CV.N2 = ConstantKeyValue(0)
                        CV.RatioOut = CV.N2 / CV.N1
                    Case ConstantKeyValue(8)
                        CV.N2 = Math.Abs(RoundHalfAway(CV.N1 * CV.Ratio))
                        If CV.N2 < ConstantKeyValue(0) Then CV.N2 = ConstantKeyValue(0)
                        CV.RatioOut = CV.N2 / CV.N1
                    Case Else
                        CV.N2 = Math.Abs(RoundHalfAway(CV.N1 * CV.Ratio))
                        If CV.N2 < ConstantKeyValue(0) Then CV.N2 = ConstantKeyValue(0)
                        CV.RatioOut = CV.N2 / CV.N1
                End Select

                CV.N = CV.N1 + CV.N2
                Exit Sub
            ' The size row is the total and the second row is a percentage for the first group.
            ' Some values of N are settled directly. Otherwise N1 is taken from the percentage and
            ' the remainder goes to N2.
            Case 3, 14
                ' N is rounded as it is read; N1 is rounded below.
                CV.N = RoundHalfAway(Header(ConstantHashValue(6), i))
                CV.PercentIn = Header(ConstantHashValue(24), i)
                If CV.N = ConstantKeyValue(5) Then
                    CV.N1 = ConstantKeyValue(5)
                    CV.N2 = ConstantKeyValue(5)
                    CV.Percent1 = ConstantKeyValue(5)
                    Exit Sub
                ElseIf CV.N = ConstantKeyValue(0) Then
                    If CV.PercentIn >= ConstantKeyValue(6) Then
                        CV.N1 = ConstantKeyValue(0)
                        CV.N2 = ConstantKeyValue(5)
                        CV.Percent1 = ConstantKeyValue(10)
                        Exit Sub
                    Else
                        CV.N1 = ConstantKeyValue(5)
                        CV.N2 = ConstantKeyValue(0)
                        CV.Percent1 = ConstantKeyValue(5)
                        Exit Sub
                    End If
                ElseIf CV.N = ConstantKeyValue(8) Then
                    CV.N1 = ConstantKeyValue(0)
                    CV.N2 = ConstantKeyValue(0)
                    CV.Percent1 = ConstantKeyValue(6)
                    Exit Sub
                Else
                    CV.N1 = Math.Abs(RoundHalfAway(RoundHalfAway(CV.N * CV.PercentIn / ConstantKeyValue(10))))
                    If CV.N1 < ConstantKeyValue(0) Then CV.N1 = ConstantKeyValue(0)
                    CV.N2 = Math.Abs(CV.N - CV.N1)
                    ' Percent1 is recomputed from the rounded N1, so it reflects the split
                    ' actually used rather than PercentIn.
                    CV.Percent1 = CV.N1 / CV.N * ConstantKeyValue(10)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Result stays at the missing marker unless every guard passes and the test type falls in one
    ''' of the three handled cases.
    ''' </summary>
    Private Sub DoBeta(ByRef CV As AllocationResults, ByRef Cross As CrossoverInputSet)
        Dim dA As Double
        Dim dB As Double
        Dim dSE As Double
        Dim dT As Double
        Dim iTest As Integer
        Dim dS1 As Double
        Dim dS0 As Double
        Dim dQ1 As Double
        Dim dQ0 As Double
        Dim dAlpha As Double
        Dim dZ As Double
        Dim dZLower As Double
        Dim dZUpper As Double
        Dim dLower As Double
        Dim dUpper As Double
        Dim dPowerFirst As Double, dPowerSecond As Double

        CV.Result = ConstantKeyValue(9)

        If CV.D1 <> ConstantKeyValue(9) Then
            If CV.Sigma <> ConstantKeyValue(9) Then
                If CV.ValueRef <> ConstantKeyValue(9) AndAlso CV.Alpha <> ConstantKeyValue(9) AndAlso CV.N1 > ConstantKeyValue(5) AndAlso CV.N2 > ConstantKeyValue(5) AndAlso CV.M >= ConstantKeyValue(8) Then
                    ' Each group's variance term is its value squared over 2M, plus that square
                    ' squared. The standard error weights the two terms by 1/N1 and 1/N2, and dT
                    ' scales D1 - D0 by it.
                    dS1 = CV.Value1 * CV.Value1
                    dS0 = CV.ValueRef * CV.ValueRef
                    dQ1 = dS1 * dS1
                    dQ0 = dS0 * dS0
                    dA = dS1 / (CV.M + CV.M) + dQ1
                    dB = dS0 / (CV.M + CV.M) + dQ0
                    dSE = Math.Sqrt(dA / CV.N1 + dB / CV.N2)
                    dT = (CV.D1 - CV.D0) / dSE
                    iTest = Cross.TestType

                    ' After the offset, case 0 is an upper one-sided test using the quantile at
                    ' ConstantKeyValue(0) minus Alpha. Case 1 is a lower one-sided test at Alpha,
                    ' and case 2 is two-sided.
                    Select Case iTest - ConstantHashValue(1)
                        Case 0
                            dAlpha = ConstantKeyValue(0) - CV.Alpha
                            dZ = StandardNormalQuantile(dAlpha) - dT
                            CV.Result = ConstantKeyValue(0) - StandardNormalCdf(dZ)
                            Exit Sub
                        Case 1
                            dZ = StandardNormalQuantile(CV.Alpha) - dT
                            CV.Result = StandardNormalCdf(dZ)
                            Exit Sub
                        Case 2
                            ' The two-sided case divides Alpha by ConstantKeyValue(8) for each
                            ' tail. It then adds the normal mass beyond both critical values, each
                            ' shifted by dT.
                            dAlpha = CV.Alpha / ConstantKeyValue(8)
                            dZLower = StandardNormalQuantile(dAlpha)
                            dAlpha = ConstantKeyValue(0) - CV.Alpha / ConstantKeyValue(8)
                            dZUpper = StandardNormalQuantile(dAlpha)
                            dLower = dZLower - dT
                            dUpper = dZUpper - dT
                            dPowerFirst = StandardNormalCdf(dLower)
                            dPowerSecond = ConstantKeyValue(0) - StandardNormalCdf(dUpper)
                            CV.Result = dPowerFirst + dPowerSecond
                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' ReDim without Preserve discards HL's earlier contents. Each entry J takes the xL label at
    ''' position OI(J), so OI sets the order. OI must hold valid xL indexes for every J the loop
    ''' visits.
    ''' </summary>
    Private Sub make_HLabel(ByVal index As Integer, ByVal xL() As String, ByVal OI() As Integer, ByRef HL() As String)
        ReDim HL(index + ConstantHashValue(1) - 1)

        For J As Integer = ConstantHashValue(0) To index Step ConstantHashValue(1)
            HL(J) = xL(OI(J))
        Next
    End Sub

End Module
