Partial Module ShapeCalculator2

    ''' <summary>
    ''' The joint proportion P11 of two correlated binary responses with marginal proportions pt
    ''' and ps. RhoType 0 reads rhoIn as the correlation, so P11 = rho sqrt(pt ps (1 - pt)(1 - ps))
    ''' + pt ps; any other RhoType reads rhoIn as P11 itself and derives rho from it. eCode becomes
    ''' 3 (and P11 and rho are left as computed) when P11 lies outside the range the margins allow,
    ''' max(0, pt + ps - 1) to min(pt, ps).
    ''' </summary>
    Public Sub ComputeJointProbability(ByRef rhoType As Integer, ByRef rhoIn As Double, ByRef pt As Double, ByRef ps As Double,
                                       ByRef p11 As Double, ByRef rho As Double, ByRef eCode As Integer)
        Dim spread As Double = Math.Sqrt(Math.Abs(pt * ps * (1.0 - pt) * (1.0 - ps)))
        eCode = 0
        If rhoType = 0 Then
            rho = rhoIn
            p11 = rho * spread + pt * ps
        Else
            p11 = rhoIn
            If spread > 0.0 Then rho = (p11 - pt * ps) / spread Else rho = 0.0
        End If
        If p11 < Math.Max(0.0, pt + ps - 1.0) OrElse p11 > Math.Min(pt, ps) Then eCode = 3
    End Sub

    ''' <summary>
    ''' True when correlation rho is possible for two binary responses with proportions p1 and
    ''' p2, i.e. the joint proportion it gives lies between max(0, p1 + p2 - 1) and min(p1, p2).
    ''' </summary>
    Private Function IsCorrelationInRange(ByVal p1 As Double, ByVal p2 As Double, ByVal rho As Double) As Boolean
        Dim p11 As Double = rho * Math.Sqrt(Math.Abs(p1 * p2 * (1.0 - p1) * (1.0 - p2))) + p1 * p2
        Return p11 >= Math.Max(0.0, p1 + p2 - 1.0) AndAlso p11 <= Math.Min(p1, p2)
    End Function

End Module
