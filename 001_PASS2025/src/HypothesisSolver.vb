' Prepares and evaluates a power calculation on the log scale for one row of input. ReadInputRow
' unpacks one column of X into ByRef scalars. ComputeLogPower turns those scalars into a power
' through a normal approximation, using a direction that ResolveDirection chooses.
' BuildHypothesisText and BuildHypothesisLabel turn the same direction into display strings from
' StringTable. Direction is passed ByRef, so a routine whose cases don't match leaves the caller's
' value in place.
Imports System.Math

Module HypothesisSolver
   ''' <summary>
   ''' Every value comes from column LookupRow, so X is indexed as X(field, row). CriticalPoint and
   ''' Const2 are always reset to 0. The fields read next depend on how far Const1 is from
   ''' ConstantHashValue(1546). An offset of 0 fixes DeltaOR at 1. Offsets 1 and 2 read DeltaOR from
   ''' field 6. Offset 3 also reads PowerIncrement from field 7. Any other offset leaves both
   ''' holding the caller's values.
   ''' </summary>
   Private Sub ReadInputRow(ByRef Const1 As Integer, ByRef CriticalPoint As Integer, ByRef Const2 As Integer, ByRef LookupRow As Integer, ByRef T1Equiv As Double, ByRef T2Equiv As Double, ByRef DeltaIncrement As Double, ByRef PowerIncrement As Double, ByRef DeltaOR As Double, ByRef DeltaOnly As Double, ByRef NullDelta As Double, ByRef AltDelta As Double, ByRef P2 As Double, ByRef X(,) As Double, ByRef NS As Double, ByRef PP As PowerTypes.PassProp1Type)
      Dim Selector As Integer
      CriticalPoint = 0
      Const2 = 0

      P2 = X(2, LookupRow)
      AltDelta = X(3, LookupRow)
      ' AltDelta is floored at 1, so a zero or negative field 3 becomes 1.
      If AltDelta < 1 Then AltDelta = 1

      DeltaOnly = X(4, LookupRow)
      NullDelta = X(5, LookupRow)
      NS = 1 - NullDelta
      DeltaIncrement = X(1, LookupRow)
      Selector = Const1
      Select Case Selector - ConstantTable2.ConstantHashValue(1546)
         Case 0
            DeltaOR = 1
         Case 1, 2
            DeltaOR = X(6, LookupRow)
         Case 3
            PowerIncrement = X(7, LookupRow)
            DeltaOR = X(6, LookupRow)
      End Select
      T1Equiv = ConstantTable2.ConstantKeyValue(9)
      T2Equiv = ConstantTable2.ConstantKeyValue(9)
   End Sub

   ''' <summary>
   ''' The standardized effect is sqrt(T1Equiv) times a log difference, divided by ZIncrement. The
   ''' function subtracts a positive critical z from it and passes the result through
   ''' StandardNormalCdf. Directions with no case here, such as Range, leave t2 at 0, so 0 is
   ''' returned.
   ''' </summary>
   Private Function ComputeLogPower(ByRef Direction As Enums._AltHypoDirection2, ByRef T1Equiv As Double, ByRef NullDelta As Double, ByRef AltDeltaOR As Double, ByRef p2 As Double, ByRef ZIncrement As Double, ByRef DeltaIncrement As Double, ByRef LookupRow As Integer) As Double
      Dim AltDelta As Double
      Dim SampleIncrement As Double
      Dim t2 As Double

      ' Outside the equivalence case the rate is divided by LookupRow, e.g. DeltaIncrement 0.05
      ' with LookupRow 2 gives 0.025. Abs makes the critical z positive whichever tail the
      ' quantile falls in.
      Dim ZDeltaIncrement As Double = DeltaIncrement / LookupRow
      Dim ZSampleIncrement As Double = Abs(ApproximationMath.StandardNormalQuantile(ZDeltaIncrement))

      Dim Direction2 As Enums._AltHypoDirection2 = Direction
      Select Case Direction2
         Case Enums._AltHypoDirection2.NotSet, Enums._AltHypoDirection2.TwoSided
            ' Two-sided and unset directions measure p2 against log 1 = 0 and ignore AltDeltaOR.
            SampleIncrement = Sqrt(T1Equiv) * Abs(Log(p2)) / ZIncrement
            AltDelta = SampleIncrement - ZSampleIncrement
            t2 = ApproximationMath.StandardNormalCdf(AltDelta)

         Case Enums._AltHypoDirection2.Up
            SampleIncrement = Sqrt(T1Equiv) * (Log(p2) - Log(AltDeltaOR)) / ZIncrement
            AltDelta = SampleIncrement - ZSampleIncrement
            t2 = ApproximationMath.StandardNormalCdf(AltDelta)

         Case Enums._AltHypoDirection2.Down
            SampleIncrement = Sqrt(T1Equiv) * (Log(AltDeltaOR) - Log(p2)) / ZIncrement
            AltDelta = SampleIncrement - ZSampleIncrement
            t2 = ApproximationMath.StandardNormalCdf(AltDelta)

         Case Enums._AltHypoDirection2.Equivalence
            ' Equivalence uses the undivided rate. Its power is the CDF at the AltDeltaOR bound
            ' less the CDF at the NullDelta bound.
            ZDeltaIncrement = DeltaIncrement
            ZSampleIncrement = Abs(ApproximationMath.StandardNormalQuantile(ZDeltaIncrement))
            SampleIncrement = Sqrt(T1Equiv) * (Log(AltDeltaOR) - Log(p2)) / ZIncrement
            AltDelta = SampleIncrement - ZSampleIncrement
            t2 = ApproximationMath.StandardNormalCdf(AltDelta)
            SampleIncrement = Sqrt(T1Equiv) * (Log(NullDelta) - Log(p2)) / ZIncrement

            Dim TempSum As Double = t2
            AltDelta = SampleIncrement + ZSampleIncrement
            t2 = TempSum - ApproximationMath.StandardNormalCdf(AltDelta)

      End Select
      ' The equivalence difference can go negative, e.g. when the upper term less z is below the
      ' lower term plus z. The clamp keeps every result within 0 to 1.
      If t2 < 0 Then t2 = 0
      If t2 > 1 Then t2 = 1
      Return t2
   End Function

   ''' <summary>
   ''' For the delta-only two-sided hypothesis with SolveFor 1, Search 2 gives Up and any other
   ''' Search gives TwoSided. Otherwise each pairing of AltDeltaOR(1 to P11(1)) with AltValues(1 to
   ''' P11(6)) goes to ResolveAlternativeDirection along with the current Direction. The caller's
   ''' starting value therefore seeds the result, and the scan stops at the first Down. Hypotheses
   ''' with no case here leave Direction unchanged.
   ''' </summary>
   Private Sub ResolveDirection(ByVal P11() As Integer, ByVal AltDeltaOR() As Double, ByVal AltValues() As Double, ByVal PP As PowerTypes.PassProp1Type, ByRef Direction As Enums._AltHypoDirection2) 'returns Direction given tested OR and RR values
      Select Case PP.AltHypo2
         Case Enums._AltHypo2.DeltaOnlyTwoSidedNoMaxAlpha
            If PP.SolveFor = 1 Then
               If PP.Search <> 2 Then
                  Direction = Enums._AltHypoDirection2.TwoSided
               Else
                  Direction = Enums._AltHypoDirection2.Up
               End If
               Exit Sub
            End If
            Dim LastRow As Integer = P11(6)
            For NullRow As Integer = 1 To LastRow
               For AltRow As Integer = 1 To P11(1)

                  Dim TestOR As Double = AltDeltaOR(AltRow)
                  Dim TestRR As Double = AltValues(NullRow)

                  Direction = ArrayHelpers.ResolveAlternativeDirection(TestOR, TestRR, Direction)
                  If Direction = Enums._AltHypoDirection2.Down Then Exit Sub
               Next
            Next
            Exit Sub

         Case Enums._AltHypo2.fDeltaEquiv2Tailed
            Direction = Enums._AltHypoDirection2.Equivalence
            Exit Sub
         Case Enums._AltHypo2.DeltaOR2Tailed
            Direction = Enums._AltHypoDirection2.Range
         Case Else
            Exit Sub
      End Select
   End Sub

   ''' <summary>
   ''' Style 0 picks one symbol and any other Style picks the other. Down repeats the Up text and
   ''' appends more pieces. Range ignores Style and uses its own two symbols. NotSet has no case, so
   ''' HypothesisText keeps the caller's value.
   ''' </summary>
   Private Sub BuildHypothesisText(ByRef Direction As Enums._AltHypoDirection2, ByRef Style As Integer, ByRef HypothesisText As String)
      Dim Symbol As String = ""
      Dim Symbol2 As String = ""
      If Style = 0 Then
         Symbol = StringTable.GetString(1962296)
      Else
         Symbol = StringTable.GetString(1962248)
      End If
      Select Case Direction
         Case Enums._AltHypoDirection2.TwoSided
            HypothesisText = StringTable.GetString(1962253) & Symbol & StringTable.GetString(1953426) & Symbol
         Case Enums._AltHypoDirection2.Up
            HypothesisText = StringTable.GetString(1951775) & Symbol & StringTable.GetString(1951864) & Symbol
         Case Enums._AltHypoDirection2.Down
            HypothesisText = StringTable.GetString(1951775) & Symbol & StringTable.GetString(1951864) & Symbol & StringTable.GetString(1951887) & Symbol & StringTable.GetString(1953426) & Symbol
         Case Enums._AltHypoDirection2.Range
            Symbol = StringTable.GetString(1951988)
            Symbol2 = StringTable.GetString(1977166)
            HypothesisText = StringTable.GetString(1951775) & Symbol & StringTable.GetString(1952101) & Symbol2 & StringTable.GetString(1952158) & Symbol & StringTable.GetString(1952140) & Symbol2
         Case Enums._AltHypoDirection2.Equivalence
            HypothesisText = StringTable.GetString(1977281) & Symbol & StringTable.GetString(1975422) & Symbol
      End Select
   End Sub

   ''' <summary>
   ''' Built like BuildHypothesisText from different strings, except that Range returns one fixed
   ''' string with no symbol.
   ''' </summary>
   Private Sub BuildHypothesisLabel(ByRef Direction As Enums._AltHypoDirection2, ByRef Style As Integer, ByRef HypothesisText As String)
      Dim Symbol As String = ""
      If Style = 0 Then
         Symbol = StringTable.GetString(1975476)
      Else
         Symbol = StringTable.GetString(1975524)
      End If
      Select Case Direction
         Case Enums._AltHypoDirection2.TwoSided
            HypothesisText = StringTable.GetString(1975679) & Symbol & StringTable.GetString(1975735) & Symbol & StringTable.GetString(1975706)
         Case Enums._AltHypoDirection2.Up
            HypothesisText = StringTable.GetString(1975708) & Symbol & StringTable.GetString(1975694) & Symbol & StringTable.GetString(1975706)
         Case Enums._AltHypoDirection2.Down
            HypothesisText = StringTable.GetString(1975708) & Symbol & StringTable.GetString(1975694) & Symbol & StringTable.GetString(1975797) & Symbol & StringTable.GetString(1975735) & Symbol & StringTable.GetString(1975706)
         Case Enums._AltHypoDirection2.Range
            HypothesisText = StringTable.GetString(1975782)
         Case Enums._AltHypoDirection2.Equivalence
            HypothesisText = StringTable.GetString(1975826) & Symbol & StringTable.GetString(1975810) & Symbol & StringTable.GetString(1975706)
      End Select
   End Sub
End Module
