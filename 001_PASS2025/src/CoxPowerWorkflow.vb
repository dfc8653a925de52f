''' <summary>
''' Computes a trial power and its complement for two groups from one column of the two-dimensional
''' values grid. LoadInputs copies that column's entries, selected by ConstantTable2 row keys, into
''' a CoxRegType record, lets SurvivalPowerCalc.SumOfAbsProducts fill the derived counts, and writes
''' them back into the same column. ComputePower then works only on the record: it deflates the
''' group sizes, forms a variance and a standardized effect, and converts that effect into
''' PowerTrial and BetaTrial for the requested tail type. LoadInputs has to run first, and
''' ComputePower must see freshly loaded N1 and N2 because it overwrites them.
''' </summary>
Module CoxPowerWorkflow
    ''' <summary>
    ''' Every row index is a ConstantTable2 hash key, so a given key always selects the same row of
    ''' column col; status and subStatus are reset to the hash-0 value before anything is read.
    ''' </summary>
    Private Sub LoadInputs(ByRef status As Integer, ByRef subStatus As Integer, ByRef col As Integer, ByRef cox As PowerTypes.CoxRegType, ByRef values As Double(,), ByRef inputs As PowerTypes.PASSLogRankType)
        status = ConstantTable2.ConstantHashValue(0)
        subStatus = ConstantTable2.ConstantHashValue(0)
        cox.AltHypo = inputs.AltHypo
        cox.Power = values(ConstantTable2.ConstantHashValue(1), col)
        ' Beta is the key-0 constant minus Power, except that a Power holding the key-9 value is
        ' passed to Beta unchanged.
        If cox.Power <> ConstantTable2.ConstantKeyValue(9) Then
            cox.Beta = ConstantTable2.ConstantKeyValue(0) - cox.Power
        Else
            cox.Beta = ConstantTable2.ConstantKeyValue(9)
        End If
        cox.Alpha = values(ConstantTable2.ConstantHashValue(2), col)

        cox.Ks = values(ConstantTable2.ConstantHashValue(12), col)
        cox.K1 = values(ConstantTable2.ConstantHashValue(7), col)
        cox.M1 = values(ConstantTable2.ConstantHashValue(15), col)
        cox.K2 = values(ConstantTable2.ConstantHashValue(8), col)
        cox.M2 = values(ConstantTable2.ConstantHashValue(6), col)
        ' The call fills KK2, K, MM2, N1, N2 and N from K1, K2, M1 and M2, and five of those
        ' results are then stored back into the column.
        SurvivalPowerCalc.SumOfAbsProducts(cox.K1, cox.K2, cox.KK2, cox.K, cox.M1, cox.M2, cox.MM2, cox.N1, cox.N2, cox.N)
        values(ConstantTable2.ConstantHashValue(31), col) = cox.KK2
        values(ConstantTable2.ConstantHashValue(48), col) = cox.MM2
        values(ConstantTable2.ConstantHashValue(26), col) = cox.N1
        values(ConstantTable2.ConstantHashValue(68), col) = cox.N2
        values(ConstantTable2.ConstantHashValue(64), col) = cox.N
        cox.COV = values(ConstantTable2.ConstantHashValue(24), col)
        cox.Deviation0 = values(ConstantTable2.ConstantHashValue(25), col)
        cox.Deviation1 = values(ConstantTable2.ConstantHashValue(4), col)
        cox.Rho = values(ConstantTable2.ConstantHashValue(3), col)

        ' SolveFor uses the same hash keys as the rows read above: key 1 is the Power row and key
        ' 7 the K1 row. The matching field is replaced by a table constant, and because this
        ' happens after SumOfAbsProducts, the counts were still derived from the column's K1.
        Select Case inputs.SolveFor
            Case ConstantTable2.ConstantHashValue(1)
                cox.Power = ConstantTable2.ConstantKeyValue(11)
                cox.Beta = ConstantTable2.ConstantKeyValue(11)
            Case ConstantTable2.ConstantHashValue(7)
                cox.K1 = ConstantTable2.ConstantKeyValue(80)
        End Select
    End Sub

    ''' <summary>
    ''' N1 and N2 are divided in place, with the undivided values kept in NO1 and NO2, so a second
    ''' call on the same record divides them again.
    ''' </summary>
    Private Sub ComputePower(ByRef cox As PowerTypes.CoxRegType, ByRef tailType As Integer)
        Dim sdValue As Double
        Dim effect As Double

        ' K is rebuilt from K1 because LoadInputs may have replaced K1 after SumOfAbsProducts set
        ' K.
        cox.K = cox.K1 + cox.KK2
        ' DE1 and DE2 share one formula that differs only in M1 versus MM2; each grows with COV
        ' squared, is scaled by Rho, and becomes the divisor for its group size.
        cox.DE1 = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * cox.M1 - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
        cox.DE2 = ConstantTable2.ConstantKeyValue(0) + ((cox.COV * cox.COV + ConstantTable2.ConstantKeyValue(0)) * cox.MM2 - ConstantTable2.ConstantKeyValue(0)) * cox.Rho
        cox.NO1 = cox.N1
        cox.NO2 = cox.N2
        cox.NOTot = cox.NO1 + cox.NO2
        cox.N1 = cox.N1 / cox.DE1
        cox.N2 = cox.N2 / cox.DE2
        cox.N = cox.N1 + cox.N2
        cox.SN1 = cox.N1 * cox.Ks
        cox.SN2 = cox.N2 * cox.Ks
        cox.SN = cox.SN1 + cox.SN2
        cox.SNO1 = cox.NO1 * cox.Ks
        cox.SNO2 = cox.NO2 * cox.Ks
        cox.SNO = cox.SNO1 + cox.SNO2
        cox.C1 = cox.Ks * cox.K1
        cox.C2 = cox.Ks * cox.KK2
        cox.SC = cox.C1 + cox.C2
        ' VW is built from the deflated N1 and N2, so it depends on the division above having run
        ' first.
        cox.VW = (cox.N1 + cox.N2) / (cox.N1 * cox.N2) + cox.Deviation1 * cox.Deviation1 / (ConstantTable2.ConstantKeyValue(8) * (cox.N1 + cox.N2))

        ' Math.Abs keeps Math.Sqrt off a negative ratio; when Ks does not exceed the key-5
        ' constant, sdValue takes the key-9 value instead.
        If cox.Ks > ConstantTable2.ConstantKeyValue(5) Then
            sdValue = Math.Sqrt(Math.Abs(cox.VW / cox.Ks))
        Else
            sdValue = ConstantTable2.ConstantKeyValue(9)
        End If

        ' Each If(...,1,0) turns an equality into 1 or 0 for comparison with the hash-0 value.
        ' When any condition fails, effect takes the key-9 value, which leads to the fallback at
        ' the end.
        If sdValue > ConstantTable2.ConstantKeyValue(5) And If(cox.Deviation1 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) And If(cox.Deviation0 = ConstantTable2.ConstantKeyValue(9), 1, 0) = ConstantTable2.ConstantHashValue(0) Then
            effect = (cox.Deviation1 - cox.Deviation0) / sdValue
        Else
            effect = ConstantTable2.ConstantKeyValue(9)
        End If

        If effect <> ConstantTable2.ConstantKeyValue(9) Then
            ' Hash keys 1 and 2 take the quantile at the key-0 constant minus Alpha, using the
            ' upper and lower tail respectively. Any other tailType divides Alpha by the key-8
            ' constant and adds both tails.
            Select Case tailType
                Case ConstantTable2.ConstantHashValue(1)
                    cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
                    cox.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(cox.ZAlpha - effect)
                Case ConstantTable2.ConstantHashValue(2)
                    cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha)
                    cox.PowerTrial = ApproximationMath.StandardNormalCdf(-cox.ZAlpha - effect)
                Case Else
                    cox.ZAlpha = ApproximationMath.StandardNormalQuantile(ConstantTable2.ConstantKeyValue(0) - cox.Alpha / ConstantTable2.ConstantKeyValue(8))
                    cox.PowerTrial = ConstantTable2.ConstantKeyValue(0) - ApproximationMath.StandardNormalCdf(cox.ZAlpha - effect) + ApproximationMath.StandardNormalCdf(-cox.ZAlpha - effect)
            End Select
            ' PowerTrial is clamped between the key-5 and key-0 constants before BetaTrial is set
            ' as its complement.
            If cox.PowerTrial < ConstantTable2.ConstantKeyValue(5) Then
                cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
            End If
            If cox.PowerTrial > ConstantTable2.ConstantKeyValue(0) Then
                cox.PowerTrial = ConstantTable2.ConstantKeyValue(0)
            End If
            cox.BetaTrial = ConstantTable2.ConstantKeyValue(0) - cox.PowerTrial
            Return
        End If

        ' This is reached only when no effect was formed. PowerTrial gets the clamp's lower bound
        ' and BetaTrial gets the key-0 constant.
        cox.BetaTrial = ConstantTable2.ConstantKeyValue(0)
        cox.PowerTrial = ConstantTable2.ConstantKeyValue(5)
    End Sub

    ''' <summary>
    ''' The numbering skips 15, so N1 is 16 and every name after it sits one above its position.
    ''' </summary>
    Private Enum CoxSlotIndex As Integer
        Slot0 = 0
        Slot1 = 1
        Slot2 = 2
        Slot3 = 3
        Slot4 = 4
        M1 = 5
        Slot6 = 6
        M2 = 7
        Slot8 = 8
        D0 = 9
        D1 = 10
        Slot11 = 11
        Slot12 = 12
        Slot13 = 13
        Slot14 = 14
        N1 = 16
        Slot17 = 17
        N = 18
        K = 19
        M = 20
        Slot21 = 21
        S1 = 22
        S2 = 23
        Slot24 = 24
        Slot25 = 25
        CS = 26
        Slot27 = 27
        Slot28 = 28
        Slot29 = 29
        Slot30 = 30
    End Enum
End Module
