''' <summary>
''' Fills a power-calculation case record from one column of a results matrix, along with two
''' indices and two values passed in by reference. Each row of the matrix is picked by a slot in
''' ConstantTable2.ConstantHashValue, and the values that are reset come from
''' ConstantTable2.ConstantKeyValue.
''' </summary>
Module TextForComboBoxes
    Private Enum TestType
        Test
        TwoProportions
        OneProportion
        TwoMeans
        OneMean
        Correlation
        Survival
        Regression
        Anova
        NonInferiority
    End Enum

    ''' <summary>
    ''' Each singleCase field except PowerTrial is read from results at the given column. The row is
    ''' looked up by a fixed ConstantHashValue slot, so a row or column outside the matrix throws
    ''' IndexOutOfRangeException.
    ''' </summary>
    Private Sub SetUpStaticObjectsAndCalculatedValues(ByRef firstIndex As Integer, ByRef secondIndex As Integer, ByRef column As Integer, ByRef firstValue As Double, ByRef secondValue As Double, ByRef results As Double(,), ByRef singleCase As PowerTypes.SingleCaseType)
        firstIndex = ConstantTable2.ConstantHashValue(0)
        singleCase.K = results(ConstantTable2.ConstantHashValue(8), column)
        singleCase.N = results(ConstantTable2.ConstantHashValue(12), column)
        ' secondValue, firstValue and PowerTrial all take the same ConstantKeyValue slot rather
        ' than data from results.
        secondValue = ConstantTable2.ConstantKeyValue(9)
        firstValue = ConstantTable2.ConstantKeyValue(9)
        singleCase.Rho = results(ConstantTable2.ConstantHashValue(24), column)
        singleCase.Power = results(ConstantTable2.ConstantHashValue(1), column)
        singleCase.Alpha = results(ConstantTable2.ConstantHashValue(2), column)
        singleCase.PowerTrial = ConstantTable2.ConstantKeyValue(9)
        singleCase.Delta = results(ConstantTable2.ConstantHashValue(7), column)
        singleCase.Phi = results(ConstantTable2.ConstantHashValue(6), column)
        singleCase.M = results(ConstantTable2.ConstantHashValue(15), column)
        secondIndex = ConstantTable2.ConstantHashValue(0)
    End Sub

End Module
