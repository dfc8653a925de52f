''' <summary>
''' Fills BetaTrial and PowerTrial of the passed record in place: degrees of freedom come from N
''' (and M for the second TestType), then noncentrality N·Delta² is evaluated in a noncentral F CDF
''' at the central F critical point.
''' </summary>
Module CorrCalcs

    Private Sub CalculateTrialPower(ByRef sst As PowerTypes.RMContrastType)

        Dim df As Double
        Dim ratrm As Double = ConstantTable2.ConstantKeyValue(0)
        Dim vnc As Double
        Dim quantile As Object

        Select Case sst.TestType
            Case 0
                df = sst.N - ConstantTable2.ConstantKeyValue(0)
            Case ConstantTable2.ConstantHashValue(1)
                df = (sst.N - ConstantTable2.ConstantKeyValue(0)) * (sst.M - ConstantTable2.ConstantHashValue(1))
        End Select

        ' Any TestType outside both cases leaves df at zero; a small df skips the F calls, but the
        ' jump still sets PowerTrial from BetaTrial.
        If df <= ConstantTable2.ConstantKeyValue(5) Then
            sst.BetaTrial = ConstantTable2.ConstantKeyValue(0)
            GoTo 14050
        End If

        vnc = sst.N * sst.Delta * sst.Delta

        quantile = ApproximationMath.FDistributionQuantile(ConstantTable2.ConstantKeyValue(0) - sst.Alpha, ratrm, df)
        sst.BetaTrial = ApproximationMath.NoncentralFCdf(quantile, ratrm, df, vnc)

14050:  sst.PowerTrial = ConstantTable2.ConstantKeyValue(0) - sst.BetaTrial
    End Sub

End Module
