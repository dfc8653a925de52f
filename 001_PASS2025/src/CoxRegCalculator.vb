' Fills a CoxRegType record in place. The private logrank routine derives N2, N and a variance
' term VW from the stored group sizes. It then scales the Deviation1-Deviation0 gap by a deviation
' built from VW and K, and feeds that PARAM through ApproximationMath's normal quantile and CDF.
' NDOI picks one of three tail forms, and the results land in ZAlpha, PowerTrial and BetaTrial.
Imports System.Math

Module CoxRegCalculator
    ''' <summary>
    ''' Callers must set NN2, N1, K, Alpha and both Deviation fields first, since N2, N, VW and SN
    ''' are all rebuilt from them; NDOI is only read.
    ''' </summary>
    Private Sub logrank(ByRef CR As PowerTypes.CoxRegType, ByRef NDOI As Integer)
        Dim sdev As Double
        ' An NN2 below ConstantKeyValue(5) acts as a multiplier of N1; any other NN2 is N2 itself,
        ' and Abs keeps N2 non-negative either way.
        If CR.NN2 < ConstantTable2.ConstantKeyValue(5) Then
            CR.N2 = Abs(CR.NN2 * CR.N1)
        Else
            CR.N2 = Abs(CR.NN2)
        End If
        CR.N = CR.N1 + CR.N2
        ' The first term divides by N1*N2, so both sizes must be nonzero for VW to be finite.
        CR.VW = (CR.N1 + CR.N2) / (CR.N1 * CR.N2) + CR.Deviation1 * CR.Deviation1 / (ConstantTable2.ConstantKeyValue(8) * (CR.N1 + CR.N2))
        CR.SN = CR.N * CR.K
        ' When K is not above ConstantKeyValue(5), sdev takes ConstantKeyValue(9) instead of
        ' dividing VW by K.
        If CR.K > ConstantTable2.ConstantKeyValue(5) Then
            sdev = Sqrt(Abs(CR.VW / CR.K))
        Else
            sdev = ConstantTable2.ConstantKeyValue(9)
        End If
        Dim noEffect As Integer
        ' VB's And evaluates all three tests without short-circuiting, and any failing test sets
        ' noEffect to 1.
        If sdev > ConstantTable2.ConstantKeyValue(5) And (CR.Deviation1 = ConstantTable2.ConstantKeyValue(9)) = CBool(ConstantTable2.ConstantHashValue(0)) And (CR.Deviation0 = ConstantTable2.ConstantKeyValue(9)) = CBool(ConstantTable2.ConstantHashValue(0)) Then
            noEffect = 0
        Else
            noEffect = 1
        End If
        Dim PARAM As Double
        If noEffect = 0 Then
            PARAM = (CR.Deviation1 - CR.Deviation0) / sdev
        Else
            PARAM = ConstantTable2.ConstantKeyValue(9)
        End If
        ' A PARAM equal to ConstantKeyValue(9), whether set by the noEffect path or computed,
        ' skips the approximation and takes the Else fallback.
        If PARAM <> ConstantTable2.ConstantKeyValue(9) Then
            Select Case NDOI
                Case ConstantTable2.ConstantHashValue(1)
                    CR.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - CR.Alpha)
                    CR.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(CR.ZAlpha - PARAM)
                Case ConstantTable2.ConstantHashValue(2)
                    CR.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - CR.Alpha)
                    CR.PowerTrial = ApproximationMath.StandardNormalCdf(-CR.ZAlpha - PARAM)
                ' Any other NDOI value lands here: Alpha is divided by ConstantKeyValue(8), and
                ' both tail terms are summed.
                Case Else
                    CR.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - CR.Alpha / ConstantTable2.ConstantKeyValue(8))
                    CR.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(CR.ZAlpha - PARAM) + _
                        ApproximationMath.StandardNormalCdf(-CR.ZAlpha - PARAM)
            End Select
            ' Clamp PowerTrial to the range ConstantKeyValue(5) to ConstantKeyValue(0) before
            ' BetaTrial takes its complement.
            If CR.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then CR.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            If CR.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then CR.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            CR.BetaTrial = ConstantTable2.ConstantKeyValue(0) - CR.PowerTrial
        Else
            CR.BetaTrial = ConstantTable2.ConstantKeyValue(0) : CR.PowerTrial = ConstantTable2.ConstantKeyValue(5)
        End If
    End Sub

    ''' <summary>
    ''' The numbering skips 9 and 15 to 19.
    ''' </summary>
    Private Enum CoxRegField As Integer
        First = 0
        Second = 1
        Third = 2
        Fourth = 3
        N1 = 4
        Fifth = 5
        D0 = 6
        D1 = 7
        Sixth = 8
        Seventh = 10
        N = 11
        Eighth = 12
        SD = 13
        Ninth = 14
        Tenth = 20
    End Enum
End Module
