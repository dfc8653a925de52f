' Helpers draw their constants from ConstantTable2 by index and compare against the index-5 value
' before every power or division. Logrank1N feeds a derived rate into
' NumericalMethods.IntegrateDistribution.
Imports VB = Microsoft.VisualBasic
Imports System.Math

Module LogRankPowerCalc3

    ''' <summary>
    ''' Returns the index-0 value divided by y raised to w, falling back to the index-5 value when y
    ''' or the power equals it.
    ''' </summary>
    Private Function Expfunc(ByVal w As Double, ByVal y As Double) As Double
        If y = ConstantTable2.ConstantKeyValue(5) Then
            Return ConstantTable2.ConstantKeyValue(5)
        End If
        Dim exp As Double = ConstantTable2.ConstantKeyValue(0)
        If w <> ConstantTable2.ConstantKeyValue(5) Then
            exp = y ^ w
        End If
        If exp <> ConstantTable2.ConstantKeyValue(5) Then
            Return (ConstantTable2.ConstantKeyValue(0) / exp)
        End If
        Return ConstantTable2.ConstantKeyValue(5)
    End Function

    ''' <summary>
    ''' Raises L to the index-0 value over k, then divides the index-0 value by the result; if k
    ''' equals the index-5 value, the divisor stays at the index-0 value.
    ''' </summary>
    Private Function LogrankHazard(ByVal k As Double, ByVal L As Double) As Double
        If L = ConstantTable2.ConstantKeyValue(5) Then
            Return ConstantTable2.ConstantKeyValue(5)
        Else
            Dim exp As Double = ConstantTable2.ConstantKeyValue(0)
            If k <> ConstantTable2.ConstantKeyValue(5) Then
                exp = L ^ (ConstantTable2.ConstantKeyValue(0) / k)
            End If
            Return ConstantTable2.ConstantKeyValue(0) / exp
        End If
    End Function

    Private Function Logrank1N(ByVal k As Double, ByVal HR As Double, ByVal Ta As Double, ByVal Tf As Double) As Double
        Dim l1 As Double = ConstantTable2.ConstantKeyValue(10)
        ' l1 keeps its index-10 default when HR equals the index-5 value, so the division is
        ' skipped.
        If HR <> ConstantTable2.ConstantKeyValue(5) Then l1 = ConstantTable2.ConstantKeyValue(0) / HR
        Return CDbl(NumericalMethods.IntegrateDistribution(ConstantTable2.ConstantHashValue(48), ConstantTable2.ConstantKeyValue(5), ConstantTable2.ConstantKeyValue(9), l1, k, Ta, Tf, ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9), ConstantTable2.ConstantKeyValue(9)))
    End Function

    ''' <summary>
    ''' Fixed integer slots 1 through 17.
    ''' </summary>
    Private Enum ParameterSlot As Integer
        ParamSlot1 = 1
        ParamSlot2 = 2
        ParamSlot3 = 3
        ParamSlot4 = 4
        ParamSlot5 = 5
        ParamSlot6 = 6
        ParamSlot7 = 7
        M0 = 8
        M1 = 9
        ParamSlot10 = 10
        S1 = 11
        ParamSlot12 = 12
        ParamSlot13 = 13
        ParamSlot14 = 14
        ParamSlot15 = 15
        H0 = 16
        H1 = 17
    End Enum

End Module
