''' <summary>
''' Loads one row of the array X into ByRef working values, then turns them into a tail probability
''' from chi-square distributions. ReadInputRow sets the inputs that ComputeSeriesValue uses, so it
''' must run first.
''' </summary>
Module SampleSizeCalculator3
   Private Sub ReadInputRow(ByRef Const1 As Integer, ByRef CriticalPoint As Integer, ByRef LookupRow As Integer, ByRef T1Equiv As Double, ByRef DeltaOR As Double, ByRef DeltaOnly As Double, ByRef ZIncrement As Double, ByRef SampTemp As Double, ByRef PowerIncrement As Double, ByRef X(,) As Double, ByRef PP As Double)
      Const1 = 0
      CriticalPoint = 0
      ' Columns 1 to 4 of row LookupRow are read, so X must have that row and those columns.
      DeltaOnly = X(1, LookupRow)
      PowerIncrement = X(2, LookupRow)
      ' This floors PowerIncrement at 1, e.g. 0.4 becomes 1.
      If PowerIncrement < 1 Then PowerIncrement = 1

      ZIncrement = X(3, LookupRow)
      SampTemp = X(4, LookupRow)
      ' PP is the complement of SampTemp, e.g. 0.2 gives 0.8.
      PP = 1 - SampTemp
      T1Equiv = ConstantTable2.ConstantKeyValue(9)
      DeltaOR = ConstantTable2.ConstantKeyValue(9)
   End Sub

   Private Function ComputeSeriesValue(ByVal T1Equiv As Double, ByVal T As Double, ByVal DeltaOR As Double, ByRef SampTemp As Double, ByRef PP As PanelFrm) As Double
      Dim LogTerm, Q3, ValidFlag As Double
      Dim SampTempX As Double = 0
      ' RI counts pairs, e.g. T 5 gives 10; T below 2 has no pairs, so the table constant is
      ' returned.
      If T >= 2 Then
         Dim RI As Double = T * (T - 1) / 2
         ValidFlag = 1 - SampTemp
         ' This is the critical value that leaves SampTemp in the upper tail of a central
         ' chi-square with RI degrees of freedom.
         LogTerm = ApproximationMath.ChiSquareInverseCdf(ValidFlag, RI)
         Q3 = T1Equiv * DeltaOR
         ' The result is the noncentral mass above that critical value, with noncentrality T1Equiv
         ' times DeltaOR.
         SampTempX = 1 - ApproximationMath.NoncentralChiSquareCdf(LogTerm, RI, Q3)
      Else
         SampTempX = ConstantTable2.ConstantKeyValue(9)
      End If
      Return SampTempX
   End Function

End Module
