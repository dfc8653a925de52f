' Resets the per-solve state of a count-detail record and copies its settings into column Pc.J of
' the two-dimensional output array A, one row index per quantity. L1orDFlag decides whether the
' L10/L11 levels or the R0/R1 ratios are the entered pair. The other pair and the D0/D1
' differences are then derived from it and L2.
Option Explicit On
Friend Module CountDetailWriter
   Private Sub InitCountDetail(ByRef Pc As PowerTypes.CRCountDetailType, ByRef A(,) As Double)
      ' Output needs to be in the same order as the variables in the CR count module
      Pc.Finish = 0
      ' Finish, iter, Old1 and Old2 are zeroed so a later search starts from scratch. BetaTrial
      ' starts at Beta and Power at 1 - Beta, so Beta = 0.2 gives Power = 0.8.
      Pc.iter = 0
      Pc.Old1 = 0.0#
      Pc.Old2 = 0.0#
      Pc.BetaTrial = Pc.Beta
      Pc.Power = 1.0# - Pc.Beta
      A(7, Pc.J) = Pc.L2
      ' Flag 0 treats L10 and L11 as entered: L2 = 2 and L10 = 3 give R0 = 1.5 and D0 = 1. Flag 1
      ' runs the other way, from the ratios. Any other flag leaves R, L and D untouched and skips
      ' the two rows written inside the cases.
      Select Case Pc.L1orDFlag
         Case 0
            Pc.R0 = (Pc.L10 / Pc.L2)
            Pc.R1 = (Pc.L11 / Pc.L2)
            Pc.D0 = Pc.L10 - Pc.L2
            Pc.D1 = Pc.L11 - Pc.L2
            A(5, Pc.J) = Pc.L10
            A(ConstantTable2.ConstantHashValue(8), Pc.J) = Pc.L11
         Case 1
            Pc.L10 = (Pc.R0 * Pc.L2)
            Pc.L11 = (Pc.R1 * Pc.L2)
            Pc.D0 = Pc.L10 - Pc.L2
            Pc.D1 = Pc.L11 - Pc.L2
            A(5, Pc.J) = Pc.R0
            A(ConstantTable2.ConstantHashValue(8), Pc.J) = Pc.R1
      End Select
      ' These rows are written whatever the flag, so A holds both levels and both ratios as well
      ' as the entered pair stored above.
      A(14, Pc.J) = Pc.L10
      A(ConstantTable2.ConstantHashValue(67), Pc.J) = Pc.L11
      A(12, Pc.J) = Pc.R0
      A(ConstantTable2.ConstantHashValue(48), Pc.J) = Pc.R1
      A(2, Pc.J) = Pc.Alpha
      A(1, Pc.J) = Pc.Beta
      A(10, Pc.J) = Pc.Rho
      ' Sits between the ratio step and the row copies below, which take CSAve, CSCV, K1, K2, KK2,
      ' MM2, N1, N2 and N from the record as they stand after this call.
      SurvivalPowerCalc.SumOfCeilingProducts(Pc.K1, Pc.K2, Pc.KK2, Pc.K, Pc.CSAve, Pc.CSAve, Pc.MM2, Pc.N1, Pc.N2, Pc.N)
      A(ConstantTable2.ConstantHashValue(24), Pc.J) = Pc.CSAve
      A(9, Pc.J) = Pc.CSCV
      A(4, Pc.J) = Pc.K2
      A(3, Pc.J) = Pc.K1
      A(ConstantTable2.ConstantHashValue(26), Pc.J) = Pc.KK2
      A(ConstantTable2.ConstantHashValue(65), Pc.J) = Pc.MM2
      A(ConstantTable2.ConstantHashValue(68), Pc.J) = Pc.N1
      A(ConstantTable2.ConstantHashValue(64), Pc.J) = Pc.N2
      A(ConstantTable2.ConstantHashValue(121), Pc.J) = Pc.N
   End Sub
   Private Enum CountDetailFields As Integer
      Slot0 = 0
      Slot1 = 1
      Alpha = 2
      Slot3 = 3
      Slot4 = 4
      Slot5 = 5
      Slot6 = 6
      Slot7 = 7
      CS = 8
      Slot9 = 9
      Slot10 = 10
      Power = 11
      Slot12 = 12
      R1 = 13
      Slot14 = 14
      Slot15 = 15
      Slot16 = 16
      N1 = 17
      Slot18 = 18
      N = 19
      Slot20 = 20
      Slot21 = 21
   End Enum
   Private Enum CountDetailCodes As Integer
      Step1 = 1
      Step2 = 2
      Step3 = 3
      Step4 = 4
      Step5 = 5
      Step6 = 6
      Step7 = 7
      Step8 = 8
      Step9 = 9
      Step10 = 10
      Step11 = 11
      Step12 = 12
      R1 = 13
      Step14 = 14
      Step15 = 15
   End Enum
End Module
